Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports IsstControls
Imports isstImageEditor
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core
Imports System.Web
Partial Public Class FrmPreCosting


    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the amended factory costing for approval. It reads the current user's sender mail
    ''' settings and supervisors, builds an HTML body with two approval links, exports two report
    ''' PDFs and hands everything to SendEmailAttachment1. Only failure texts from that call are
    ''' shown to the user, and exceptions are rethrown to the caller.
    ''' </summary>
    Private Sub SendMail()
        Try
            Dim ABt As DataSet
            Dim strAttachFile As String()
            Dim CostAttach1 As String()
            Dim strCostNo, avd As String
            Dim strHTML As StringBuilder
            Dim strFromMailId, strMailPassword, strSubject, strMailBody As String
            Dim oDocumentService As WovenServ.WovenService
            Dim MailService As WovenServ.WovenService
            Dim BuyerId As String
            Dim ToMailId As String

            Dim SMTPServer As String
            Dim SMTPPort As Long
            Dim SSLRequired As String
            Dim EnableSsl As Boolean
            Dim ToCCMailId As String
            Dim AmendMailSent As Boolean
            Dim rstid, rstIdOutSide, strDate, MailSonto, MailsuprTwo, Query, Suserid As String
            ABt = New DataSet
            Dim SuprDs As DataSet
            SuprDs = New DataSet
            Dim SuprDs1 As DataSet
            SuprDs1 = New DataSet
            Dim Supr1 As New WovenServ.WovenService
            ' DoEvents lets pending form messages be processed before the blocking service calls
            ' that follow.
            System.Windows.Forms.Application.DoEvents()
            BuyerId = String.Empty
            AmendMailSent = False
            oDocumentService = New WovenServ.WovenService

            strCostNo = String.Empty
            strSubject = String.Empty
            strMailBody = String.Empty
            ToCCMailId = String.Empty
            MailService = New WovenServ.WovenService
            avd = ""
            ' ReDim with upper bound 1 gives two elements. Only element 0 is filled below, so
            ' element 1 stays Nothing.
            ReDim strAttachFile(1)
            ReDim CostAttach1(1)
            ' Query starts as Nothing, so this leaves just the company filter, which the next
            ' statement appends after the user filter. For example, with gblUserId 12 and
            ' gblCompId 3 the WHERE clause ends "1=1 and U.userid=12 and CompanyId =3".
            Query = Query & " and CompanyId =" & Val(gblCompId)
            ' strDate holds today's date as converted by DtToYMD and becomes the UserDate
            ' parameter of both approval links.
            strDate = DtToYMD(Today)

            ' The self-joins decide the recipients. T and C match the user's own row only when its
            ' Supr1UserId or Supr2UserId is not null, so a user with no first supervisor gets ''
            ' as ToMailId, and one with no second supervisor gets '' as TocCMailId. The SMTP
            ' columns come from the company row chosen by the appended filter.
            Query = New StringBuilder("select U.MailId as MailId ,U.Mailpassword as EmailPassword,case when U.userid=T.UserId then (select MailId from tblUserMst where UserId=U.Supr1UserId) else '' end as  ToMailId,case when U.userid=C.UserId then (select MailId from tblUserMst where UserId=U.Supr2UserId) else '' end as  TocCMailId,SMTPServer,SSLRequired,SMTPPort from tblUserMst as U left outer join tblUserMst as T on(U.userid=T.UserId and U.Supr1UserId=T.Supr1UserId) left outer join  tblUserMst as C on(C.userid=U.UserId and U.Supr2UserId=C.Supr2UserId),tblCompanyMst where 1=1 and  U.userid=" & gblUserId & "" & Query).ToString()



            ' The service returns the result as XML, and GetDataSet turns its OuterXml back into a
            ' DataSet. Only row 0 of each result is read, so an empty result raises an exception
            ' at the Rows(0) lookups.
            Suserid = Supr1.ExecuteQuery(Trim(Query)).OuterXml

            ABt = GetDataSet(Suserid, "")

            ' Reads the current user's Supr1UserId. The left join can return one row per
            ' subordinate, but U is fixed to the current user, so every row carries the same value
            ' and row 0 is enough.
            Query = New StringBuilder("select U.Supr1UserId   from TblUsermst as U Left Outer Join TblUsermst as S  on  (U.UserId=S.Supr1UserId)where   U.UserId=" & gblUserId).ToString()
            Suserid = Supr1.ExecuteQuery(Trim(Query)).OuterXml
            SuprDs = GetDataSet(Suserid, "")
            ' This first-supervisor id becomes the UserId parameter of both approval links.
            MailsuprTwo = SuprDs.Tables(0).Rows(0)("Supr1UserId").ToString()


            strFromMailId = ABt.Tables(0).Rows(0)("MailId")
            strMailPassword = ABt.Tables(0).Rows(0)("EmailPassword")

            SMTPServer = ABt.Tables(0).Rows(0)("SMTPServer")
            ' Val keeps only the leading numeric part of the stored port, so non-numeric text
            ' gives 0.
            SMTPPort = Val(ABt.Tables(0).Rows(0).Item("SMTPPort"))
            SSLRequired = ABt.Tables(0).Rows(0)("SSLRequired")
            ToMailId = ABt.Tables(0).Rows(0)("ToMailId")
            ToCCMailId = ABt.Tables(0).Rows(0)("TocCMailId")

            ' The comparison is case-sensitive: only "Y" enables SSL, while "y", "N" or an empty
            ' value leave it off.
            If SSLRequired = "Y" Then
                EnableSsl = True
            Else
                EnableSsl = False
            End If
            ' The subject is also written into the body as its own row.
            strSubject = "Factory Costing Amended "
            strMailBody = "MAIL BODY"

            ' GetURL and GetURLOutSide supply the local and outside service addresses. Removing
            ' WovenService.asmx leaves their base path, to which the approval handler page is
            ' appended when the links are built.
            rstid = oDocumentService.GetURL()

            rstid = rstid.Replace("WovenService.asmx", "")

            rstIdOutSide = oDocumentService.GetURLOutSide()

            rstIdOutSide = rstIdOutSide.Replace("WovenService.asmx", "")


            If rstid.Contains("?") Then


            End If
            ' Also stripping the handler name keeps a base address that already ends in
            ' ApprovalHandler.aspx from getting the page name twice in the links.
            rstid = rstid.Replace("ApprovalHandler.aspx", "")
            rstIdOutSide = rstIdOutSide.Replace("ApprovalHandler.aspx", "")

            ' The body is one HTML string: a header cell, a greeting and the subject, then the
            ' user, buyer and cost number rows, the previous and changed factory prices, and
            ' finally a nested table holding the two approval links.
            strHTML = New StringBuilder
            strHTML.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")
            strHTML.Append("<head>")
            strHTML.Append("<meta http-equiv='Content-Type' content='text/html charset=UTF-8' />")
            strHTML.Append("<title>TARGET</title>")
            strHTML.Append("<meta name='viewport' content='width=device-width, initial-scale=1.0'/>")
            strHTML.Append("</head>")
            strHTML.Append("<body style='margin: 0 padding: 0'>")
            strHTML.Append("<table style='border: 3px outset #cccccc border-collapse: collapse' cellpadding='0' cellspacing='0' width='100%'>" & vbTab)
            strHTML.Append("<tr> ")
            strHTML.Append("<td style='padding: 10px 0 30px 0'>")
            strHTML.Append("<table align='center' border='0' cellpadding='0' cellspacing='0' width='800' style='border: 1px solid #cccccc border-collapse: collapse'>")
            strHTML.Append("<tr> ")
            strHTML.Append("<td align='center' bgcolor='605ca8' style='padding: 2px 0 2px 0 color: #ffffff font-size: 15px  font-family: Segoe UI'>")
            strHTML.AppendLine("<H3 style='color: #ffffff' > FACTORY COSTING IS AMENDED <H3>")
            strHTML.Append("</td> ")
            strHTML.Append("</tr> ")
            strHTML.Append("<tr> ")
            strHTML.Append("<td bgcolor='#ffffff' style='padding: 30px 30px 30px 30px'> ")
            strHTML.Append("<table style=' font-size: 16px  font-family: Segoe UI'> ")
            strHTML.Append("<tr><td width='200%' colspan='2'>" & "Dear Mr/Ms." & "")
            strHTML.Append("<tr><td width='100%' colspan='2'>" & strSubject & "</td></tr> ")
            strHTML.Append("<tr><td width='100%' colspan='2'> ")
            strHTML.Append("<br /> ")
            strHTML.Append("Please Find the Amended Details and Approve it," & "")
            strHTML.Append("</td></tr>" & vbTab)
            ' The user name comes from gblUserName, while buyer and cost number are taken from the
            ' form as currently displayed.
            strHTML.Append("<tr><td width='55%'>UserName                     : " & gblUserName & " </td></tr> ")
            strHTML.Append("<tr><td width='55%'>BuyerName                    : " & txtBuyer.Text & " </td></tr> ")
            strHTML.Append("<tr><td width='55%'>Factory Costing No" & vbTab & "         : " & txtCostNo.Text & " </td></tr> ")

            ' Both prices are shown with two decimals. For example, 12.5 prints as 12.50, and text
            ' that Val cannot read as a number prints as 0.00.
            strHTML.Append("<tr><td width='55%'>Previous Factory Price : " & Val(fACTfINALvALUE).ToString("0.00") & " </td></tr> ")
            strHTML.Append("<tr><td width='55%'>Change Factory Price   : " & Val(txtFinalFacRate.Text).ToString("0.00") & " </td></tr> ")
            strHTML.Append("<table style='border: 3px outset #cccccc border-collapse: collapse' cellpadding='0' cellspacing='0' width='100%'>" & vbTab)
            strHTML.Append("<tr> ")
            strHTML.Append("<td style='padding: 10px 0 30px 0'>")
            strHTML.Append("<table align='center' border='0' cellpadding='0' cellspacing='0' width='800' style='border: 1px solid #cccccc border-collapse: collapse'>")
            strHTML.Append("<tr> ")
            strHTML.Append("<td align='center' bgcolor='605ca8' style='padding: 10px 0 10px 0 color: #ffffff font-size: 28px  font-family: Segoe UI'>")
            ' Both links carry the same query string: the cost sheet's internal number from
            ' txtCostNo.Tag, the first-supervisor id and strDate. They differ only in the base
            ' address, local or outside.
            strHTML.Append("<a href = '" & rstid & "ApprovalHandler.aspx?TrasactionId=" & txtCostNo.Tag.ToString() & "&UserId=" & MailsuprTwo.ToString & "&UserDate=" & Trim(strDate).ToString() & "'")
            strHTML.Append("  target='_blank' style='color: #ffffff' id ='Approv' >Click Here to Approve From Local </a> ")
            strHTML.Append("</td> ")
            strHTML.Append("</tr> ")
            strHTML.Append("<tr> ")
            strHTML.Append("<td align='center' bgcolor='605ca8' style='padding: 10px 0 10px 0 color: #ffffff font-size: 28px  font-family: Segoe UI'>")
            strHTML.Append("<a href = '" & rstIdOutSide & "ApprovalHandler.aspx?TrasactionId=" & txtCostNo.Tag.ToString() & "&UserId=" & MailsuprTwo.ToString & "&UserDate=" & Trim(strDate).ToString() & "'")
            strHTML.Append("  target='_blank' style='color: #ffffff' id ='Approv' >Click Here to Approve From Out Side </a> ")
            strHTML.Append("</td> ")
            strHTML.Append("</tr> ")


            strHTML.Append("<tr> ")
            strHTML.Append("<td bgcolor='#ffffff' style='padding: 30px 30px 30px 30px'> ")
            strHTML.Append(vbTab & "<tr><td colspan='2'> <Center>")


            strHTML.Append(vbTab & "</center>" & vbTab & "</td></tr>")
            strHTML.Append("</body>")
            strHTML.Append("</html>")
            MailSonto = strHTML.ToString
            ' The cost sheet report is exported under the base name CostSheetDoc, and the
            ' attachment path on the next line is built from that same name with .pdf in the
            ' startup folder, so the two must change together.
            exportCrystal(CrystalForAttachment(Val(txtCostNo.Tag)), "CostSheetDoc")
            strAttachFile(0) = System.Windows.Forms.Application.StartupPath & "\CostSheetDoc.pdf"
            ' isnull(max(Amendno),0) gives 0 when the cost sheet has no amendment rows, so the
            ' second report always receives a number. For example, amendments 1 and 2 yield 2.
            Query = New StringBuilder("Select  isnull(max(Amendno),0) as MaxAmendNo from tblFactoryCostAmendHdr where Costno=" & Val(txtCostNo.Tag)).ToString()
            Suserid = Supr1.ExecuteQuery(Trim(Query)).OuterXml
            SuprDs1 = GetDataSet(Suserid, "")

            ' The factory cost sheet report takes the latest amendment number and the base name
            ' FactoryCostSheetDoc, which is paired with the path on the next line.
            exportCrystal1(CrystalForAttachment1(Val(txtCostNo.Tag), Val(SuprDs1.Tables(0).Rows(0)("MaxAmendNo"))), "FactoryCostSheetDoc")
            CostAttach1(0) = System.Windows.Forms.Application.StartupPath & "\FactoryCostSheetDoc.pdf"

            ' Both attachment arrays are passed, and the result text returned here decides what
            ' the user sees.
            avd = SendEmailAttachment1(strFromMailId, strMailPassword, SMTPServer, SMTPPort, strSubject, strHTML.ToString, ToMailId, ToCCMailId, EnableSsl, strAttachFile, CostAttach1)
            ' The match is on the exact spelling "Sucessfully". Success and text containing the
            ' empty-string property message are both passed over silently, and any other text is
            ' shown in a message box.
            If avd.Contains("Sucessfully") Then

            ElseIf avd.Contains("This property cannot be set to an empty string") Then
            Else
                MsgBox(avd)
            End If
        Catch ex As Exception
            ' Exceptions go to the caller, so the closing DoEvents below runs only when sending
            ' finished without one.
            Throw ex
        End Try
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Sends a pre-costing sheet for approval along the same path as SendMail, with four
    ''' differences. The sheet is identified by the CostNo argument instead of txtCostNo.Tag, and
    ''' the links go to ApprovalHandlerPreCosting.aspx. The body shows TorsatraPrice and BuyerPrice,
    ''' and only the cost sheet PDF is attached, through SendEmailAttachment.
    ''' </summary>
    Private Sub SendMailPrecosting(ByVal CostNo As Integer)
        Try
            Dim ABt As DataSet
            Dim strAttachFile As String()
            Dim strCostNo, avd As String
            Dim strHTML As StringBuilder
            Dim strFromMailId, strMailPassword, strSubject, strMailBody As String
            Dim oDocumentService As WovenServ.WovenService
            Dim MailService As WovenServ.WovenService
            Dim BuyerId As String
            Dim ToMailId As String

            Dim SMTPServer As String
            Dim SMTPPort As Long
            Dim SSLRequired As String
            Dim EnableSsl As Boolean
            Dim ToCCMailId As String
            Dim AmendMailSent As Boolean
            Dim rstid, rstIdOutSide, strDate, MailSonto, MailsuprTwo, Query, Suserid As String
            ABt = New DataSet
            Dim SuprDs As DataSet
            SuprDs = New DataSet
            Dim Supr1 As New WovenServ.WovenService
            System.Windows.Forms.Application.DoEvents()
            BuyerId = String.Empty
            AmendMailSent = False
            oDocumentService = New WovenServ.WovenService

            strCostNo = String.Empty
            strSubject = String.Empty
            strMailBody = String.Empty
            ToCCMailId = String.Empty
            MailService = New WovenServ.WovenService
            avd = ""
            ' Two elements again, and only element 0 receives the cost sheet path.
            ReDim strAttachFile(1)
            ' As in SendMail, this leaves only the company filter, which the next statement
            ' appends after the user filter.
            Query = Query & " and CompanyId =" & Val(gblCompId)
            strDate = DtToYMD(Today)

            ' ToMailId and TocCMailId are '' when the user has no first or second supervisor,
            ' because the self-joins match only on non-null supervisor ids.
            Query = New StringBuilder("select U.MailId as MailId ,U.Mailpassword as EmailPassword,case when U.userid=T.UserId then (select MailId from tblUserMst where UserId=U.Supr1UserId) else '' end as  ToMailId,case when U.userid=C.UserId then (select MailId from tblUserMst where UserId=U.Supr2UserId) else '' end as  TocCMailId,SMTPServer,SSLRequired,SMTPPort from tblUserMst as U left outer join tblUserMst as T on(U.userid=T.UserId and U.Supr1UserId=T.Supr1UserId) left outer join  tblUserMst as C on(C.userid=U.UserId and U.Supr2UserId=C.Supr2UserId),tblCompanyMst where 1=1 and  U.userid=" & gblUserId & "" & Query).ToString()



            Suserid = Supr1.ExecuteQuery(Trim(Query)).OuterXml

            ABt = GetDataSet(Suserid, "")

            ' Row 0 gives the user's first supervisor, whose id goes into both approval links.
            Query = New StringBuilder("select U.Supr1UserId   from TblUsermst as U Left Outer Join TblUsermst as S  on  (U.UserId=S.Supr1UserId)where   U.UserId=" & gblUserId).ToString()
            Suserid = Supr1.ExecuteQuery(Trim(Query)).OuterXml
            SuprDs = GetDataSet(Suserid, "")
            MailsuprTwo = SuprDs.Tables(0).Rows(0)("Supr1UserId").ToString()


            strFromMailId = ABt.Tables(0).Rows(0)("MailId")
            strMailPassword = ABt.Tables(0).Rows(0)("EmailPassword")

            SMTPServer = ABt.Tables(0).Rows(0)("SMTPServer")
            SMTPPort = Val(ABt.Tables(0).Rows(0).Item("SMTPPort"))
            SSLRequired = ABt.Tables(0).Rows(0)("SSLRequired")
            ToMailId = ABt.Tables(0).Rows(0)("ToMailId")
            ToCCMailId = ABt.Tables(0).Rows(0)("TocCMailId")

            ' Only an exact "Y" turns SSL on.
            If SSLRequired = "Y" Then
                EnableSsl = True
            Else
                EnableSsl = False
            End If
            strSubject = "Pre Costing "
            strMailBody = "MAIL BODY"

            rstid = oDocumentService.GetURL()

            rstid = rstid.Replace("WovenService.asmx", "")

            rstIdOutSide = oDocumentService.GetURLOutSide()

            rstIdOutSide = rstIdOutSide.Replace("WovenService.asmx", "")


            If rstid.Contains("?") Then


            End If
            ' Here the pre-costing handler name is stripped, so a base address already ending in
            ' it is not doubled when the links are built.
            rstid = rstid.Replace("ApprovalHandlerPreCosting.aspx", "")
            rstIdOutSide = rstIdOutSide.Replace("ApprovalHandlerPreCosting.aspx", "")

            strHTML = New StringBuilder
            strHTML.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")
            strHTML.Append("<head>")
            strHTML.Append("<meta http-equiv='Content-Type' content='text/html charset=UTF-8' />")
            strHTML.Append("<title>TARGET</title>")
            strHTML.Append("<meta name='viewport' content='width=device-width, initial-scale=1.0'/>")
            strHTML.Append("</head>")
            strHTML.Append("<body style='margin: 0 padding: 0'>")
            strHTML.Append("<table style='border: 3px outset #cccccc border-collapse: collapse' cellpadding='0' cellspacing='0' width='100%'>" & vbTab)
            strHTML.Append("<tr> ")
            strHTML.Append("<td style='padding: 10px 0 30px 0'>")
            strHTML.Append("<table align='center' border='0' cellpadding='0' cellspacing='0' width='800' style='border: 1px solid #cccccc border-collapse: collapse'>")
            strHTML.Append("<tr> ")
            strHTML.Append("<td align='center' bgcolor='605ca8' style='padding: 10px 0 10px 0 color: #ffffff font-size: 28px  font-family: Segoe UI'>")
            strHTML.AppendLine("<H3 style='color: #ffffff'>PRE COSTING <H3>")
            strHTML.Append("</td> ")
            strHTML.Append("</tr> ")
            strHTML.Append("<tr> ")
            strHTML.Append("<td bgcolor='#ffffff' style='padding: 30px 30px 30px 30px'> ")
            strHTML.Append("<table style=' font-size: 16px  font-family: Segoe UI'> ")
            strHTML.Append("<tr><td width='200%' colspan='2'>" & "Dear Mr/Ms." & "")
            strHTML.Append("<tr><td width='100%' colspan='2'>" & strSubject & "</td></tr> ")
            strHTML.Append("<tr><td width='100%' colspan='2'> ")
            strHTML.Append("<br /> ")
            strHTML.Append("Please Find the Costing Details and Approve it," & "")
            strHTML.Append("</td></tr>" & vbTab)
            strHTML.Append("<tr><td width='55%'>UserName                     : " & gblUserName & " </td></tr> ")
            strHTML.Append("<tr><td width='55%'>BuyerName                    : " & txtBuyer.Text & " </td></tr> ")
            ' The body shows txtCostNo.Text while the links use the CostNo argument, so the two
            ' can differ.
            strHTML.Append("<tr><td width='55%'>Pre Costing No" & vbTab & "         : " & txtCostNo.Text & " </td></tr> ")

            ' Both values are formatted to two decimals, and a value Val cannot read as a number
            ' prints as 0.00.
            strHTML.Append("<tr><td width='55%'>Torsatra Price : " & Val(TorsatraPrice).ToString("0.00") & " </td></tr> ")
            strHTML.Append("<tr><td width='55%'>Buyer Price   : " & Val(BuyerPrice).ToString("0.00") & " </td></tr> ")
            strHTML.Append("<table style='border: 3px outset #cccccc border-collapse: collapse' cellpadding='0' cellspacing='0' width='100%'>" & vbTab)
            strHTML.Append("<tr> ")
            strHTML.Append("<td style='padding: 10px 0 30px 0'>")
            strHTML.Append("<table align='center' border='0' cellpadding='0' cellspacing='0' width='800' style='border: 1px solid #cccccc border-collapse: collapse'>")
            strHTML.Append("<tr> ")
            strHTML.Append("<td align='center' bgcolor='605ca8' style='padding: 10px 0 10px 0 color: #ffffff font-size: 28px  font-family: Segoe UI'>")
            ' TrasactionId is the CostNo argument itself, so the links carry the number the caller
            ' passed, whatever the form shows.
            strHTML.Append("<a href = '" & rstid & "ApprovalHandlerPreCosting.aspx?TrasactionId=" & CostNo.ToString & "&UserId=" & MailsuprTwo.ToString & "&UserDate=" & Trim(strDate).ToString() & "'")
            strHTML.Append("  target='_blank' style='color: #ffffff' id ='Approv' >Click Here to Approve From Local </a> ")
            strHTML.Append("</td> ")
            strHTML.Append("</tr> ")
            strHTML.Append("<tr> ")
            strHTML.Append("<td align='center' bgcolor='605ca8' style='padding: 10px 0 10px 0 color: #ffffff font-size: 28px  font-family: Segoe UI'>")
            strHTML.Append("<a href = '" & rstIdOutSide & "ApprovalHandlerPreCosting.aspx?TrasactionId=" & CostNo.ToString & "&UserId=" & MailsuprTwo.ToString & "&UserDate=" & Trim(strDate).ToString() & "'")
            strHTML.Append("  target='_blank' style='color: #ffffff' id ='Approv' >Click Here to Approve From Out Side </a> ")
            strHTML.Append("</td> ")
            strHTML.Append("</tr> ")


            strHTML.Append("<tr> ")
            strHTML.Append("<td bgcolor='#ffffff' style='padding: 30px 30px 30px 30px'> ")
            strHTML.Append(vbTab & "<tr><td colspan='2'> <Center>")


            strHTML.Append(vbTab & "</center>" & vbTab & "</td></tr>")
            strHTML.Append("</body>")
            strHTML.Append("</html>")
            MailSonto = strHTML.ToString
            ' The export base name and the attachment path on the next line must match.
            exportCrystal(CrystalForAttachment(Val(CostNo)), "CostSheetDoc")
            strAttachFile(0) = System.Windows.Forms.Application.StartupPath & "\CostSheetDoc.pdf"

            ' Only one attachment array is passed, and the result text is handled as in SendMail.
            avd = SendEmailAttachment(strFromMailId, strMailPassword, SMTPServer, SMTPPort, strSubject, strHTML.ToString, ToMailId, ToCCMailId, EnableSsl, strAttachFile)
            If avd.Contains("Sucessfully") Then

            ElseIf avd.Contains("This property cannot be set to an empty string") Then
            Else
                MsgBox(avd)
            End If
        Catch ex As Exception
            ' The exception goes to the caller, which skips the closing DoEvents.
            Throw ex
        End Try
        System.Windows.Forms.Application.DoEvents()
    End Sub
End Class
