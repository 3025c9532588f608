' Builds an order confirmation for one order as an HTML page and shows it in a new report window.
' OrderConfirmPrint opens Report.html under the common application data folder and queries the
' order's header, detail, buyer, season, garment and country rows through the WovenService. It
' turns the first returned row into tables of labelled cells, writes the page, then opens
' frmReports on that file. Text columns pass through HtmlText, numbers through Val and ShipDt
' through a date parse. A failure along the way ends in a message box instead of the report
' window.
#Region "Compilation Options"
Option Strict Off
Option Explicit On
#End Region

#Region "Imports Statements"
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports System.Web
Imports System.Xml
Imports System.Data
Imports System.IO

#End Region

Partial Public Class FrmReportSel
    Inherits System.Windows.Forms.Form

#Region " LOCAL Functions "

    ''' <summary>
    ''' Trims the value after VB's late-bound conversion to String and HTML-encodes it, so
    ''' characters such as &lt;, &gt; and &amp; in database text show literally instead of being
    ''' read as markup; for example a buyer named A&lt;B&gt; becomes A&amp;lt;B&amp;gt;.
    ''' </summary>
    Private Function HtmlText(ByVal value As Object) As String
        Return System.Net.WebUtility.HtmlEncode(Trim(value))
    End Function

    ''' <summary>
    ''' Takes the order to report on, and a zero id produces no report. The result is the side
    ''' effect of Report.html being rewritten and, on success, a frmReports window showing it.
    ''' </summary>
    Private Sub OrderConfirmPrint(ByVal lngORderId As Long)
        Dim objWovenService As New Target.WovenServ.WovenService
        Dim odom As New XmlDocument
        Dim oDS As DataSet
        Dim strSaveInXMLFile As String
        Dim strHTML As String
        Dim strSQL As String
        Dim strResult As String
        Dim strReportPath As String

        oDS = New DataSet
        strResult = ""

        Dim objStream As FileStream
        Dim objStreamWriter As StreamWriter

        Try
            ' FileMode.Create overwrites any Report.html left by an earlier run. The stream is
            ' opened before the order id check, so a zero id still truncates the file.
            objStream = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            objStreamWriter = New StreamWriter(objStream)

            '======================== Output to HTML file. ======================
            strHTML = strHTML & ("<Html><Body>")

            strHTML = strHTML & ("<Table width=500 border=0 cellSpacing =0>")
            strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Center><Font size=4><B>" & "Order Confirmation Report" & "</B></font></TD></TR>")
            strHTML = strHTML & ("</Table><P></P>")

            ' Exiting here still runs the Finally block, which closes the stream; nothing has been
            ' written yet, so Report.html stays empty and no window opens.
            If Val(lngORderId) = 0 Then Exit Sub

            ' The order id is embedded through Val, so only its numeric form reaches the SQL text.
            ' Dates come back as dd/mm/yyyy strings through style 103, amt is computed by the
            ' server as Rate times Qty, and ShipDt is selected twice under the same alias.
            strSQL = " Select OD.OrderId as OrderId,Company,Buyer, OD.OrderNo as OrderNo, OD.Style as Style,OD.ArtNo as ArtNo," & _
                    "B.Buyer,B.Addr1,B.Addr2,B.Area,B.City,B.Pincode,B.Country,B.State, " & _
                    " OM.IPONO as IpoNo,convert(varchar(10),OM.IPODt,103) as IpoDt,CO.Country as CountryName,OM.Term1, S.Season as Season," & _
                    "convert(varchar(10),OD.OrderDt,103) as OrderDt,convert(varchar(10),OD.ShipDt,103) as ShipDt,Od.ShipMode,B.Person," & _
                    " Convert(varchar(10),OD.ShipDt,103) as ShipDt,G.Garment as Garment,OD.Qty as Qty,Od.Rate,(OD.RATe*OD.Qty) as amt,Od.Unit" & _
                    " From tblOrderDtl OD, tblOrderHdr OM,tblCompanyMst C, " & _
                    " tblBuyerMst B,  tblSeasonMst S,tblGarmentMst  G,tblCountryMst CO " & _
                    " Where OM.CompanyId=C.CompanyId and OM.BuyerId=B.BuyerId and S.SeasonId=OD.SeasonId " & _
                    " and G.GarmentId=Od.GarmentId and OM.Ipono = OD.Ipono And CO.CountryID=Od.CountryID " & _
                    " and OrderId=" & Val(lngORderId)
            strResult = Nothing
            ' ExecuteQuery returns an XML node whose OuterXml text is handed to GetDataSet to
            ' rebuild a DataSet.
            strResult = objWovenService.ExecuteQuery(Trim(strSQL)).OuterXml
            oDS = GetDataSet(strResult, "")
            ' A copy of the query result is written only if C:\xml already exists; the folder is
            ' never created here, and the report does not read this file back.
            If Directory.Exists("C:\xml") Then oDS.WriteXml("C:\xml\OrderConf.xml")

            If oDS.Tables.Count <> 0 Then
                Dim oRow As DataRow

                ' Only the first row of the first table is used, even if the order joins to
                ' several rows. A table with zero rows makes Rows(0) throw, which lands in the
                ' Catch below.
                oRow = oDS.Tables(0).Rows(0)
                strHTML = strHTML & ("<Table width=500 border=1 cellSpacing =0 bordercolordark=White  bordercolorlight=Gray >")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> IPO No - Date</font></TD>" & _
                                                "<TD><Font size=2>" & HtmlText(oRow("IpoNo")) & " - " & HtmlText(oRow("IpoDt")) & "</font></TD></TR>")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Kind Attn </font></TD>" & _
                                                "<TD><Font size=2>" & HtmlText(oRow("Person")) & "&nbsp;</font></TD></TR>")
                strHTML = strHTML & ("</Table>")

                ' Fixed confirmation sentences are written as borderless text inputs placed at
                ' absolute pixel offsets (left 32px, top 96px and 112px) rather than as table
                ' cells.
                strHTML = strHTML & (" <INPUT language=""javascript"" id=""Text2"" style= ""Z-INDEX: 103; LEFT: 32px; WIDTH: 512px; BORDER-TOP-STYLE: none; BORDER-RIGHT-STYLE: none; BORDER-LEFT-STYLE: none; POSITION: absolute; TOP: 96px; HEIGHT: 20px; BORDER-BOTTOM-STYLE: none"" type= ""text"" size=""64"" value=""We confirm the following order with transshipment and partshipment allowed"" name=""Text2"">")
                strHTML = strHTML & (" <br><INPUT language=""javascript"" id=""Text3"" style= ""Z-INDEX: 104; LEFT: 32px; WIDTH: 512px; BORDER-TOP-STYLE: none; BORDER-RIGHT-STYLE: none; BORDER-LEFT-STYLE: none; POSITION: absolute; TOP: 112px; HEIGHT: 20px; BORDER-BOTTOM-STYLE: none"" type=""text"" size=""62"" value=""Kindly open Irrevocable & Transferable Letter of Credit -At Sight"" name=""Text3""><br><br> ")

                strHTML = strHTML & ("<Table width=500 border=1 cellSpacing =0 bordercolordark=White  bordercolorlight=Gray>")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Order No - Date</font></TD>" & _
                                                "<TD><Font size=2>" & HtmlText(oRow("OrderNo")) & " - " & HtmlText(oRow("OrderDt")) & "</font></TD></TR>")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Buyer Name & Address</font></TD>" & _
                                                "<TD><Font size=2>" & HtmlText(oRow("Buyer")) & ",</B>" & HtmlText(oRow("Addr1")) & "," & HtmlText(oRow("Addr2")) & ",</B>" & HtmlText(oRow("Area")) & ",</B>" & HtmlText(oRow("City")) & ": " & HtmlText(oRow("Pincode")) & ",</B>" & HtmlText(oRow("state")) & ",</B>" & HtmlText(oRow("Country")) & " </font></TD></TR>")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Description Of Goods </font></TD>" & _
                                                "<TD><Font size=2>" & HtmlText(oRow("Garment")) & "&nbsp;</font></TD></TR>")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Style/ArtNO </font></TD>" & _
                                                "<TD><Font size=2>" & HtmlText(oRow("Style")) & "/" & HtmlText(oRow("ArtNo")) & "&nbsp;</font></TD></TR>")
                ' Qty, Rate and Amt pass through Val rather than HtmlText, so a non-numeric value
                ' shows as 0 and a stored 12.50 prints as 12.5.
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> No Of Pcs. </font></TD>" & _
                                                "<TD><Font size=2>" & Val(oRow("Qty")) & "&nbsp;</font></TD></TR>")

                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Rate </font></TD>" & _
                                                "<TD><Font size=2>" & Val(oRow("Rate")) & "&nbsp;</font></TD></TR>")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Total Value </font></TD>" & _
                                                "<TD><Font size=2>" & Val(oRow("Amt")) & "&nbsp;</font></TD></TR>")
                ' ShipDt arrives as dd/mm/yyyy text and is parsed with that fixed order, whatever
                ' the current culture.
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Date of Shipment </font></TD>" & _
                                                "<TD><Font size=2>" & DateTime.ParseExact(Trim(oRow("ShipDt")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "&nbsp;</font></TD></TR>")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Mode of Shipment</font></TD>" & _
                                                "<TD><Font size=2>" & HtmlText(oRow("ShipMode")) & "&nbsp;</font></TD></TR>")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Shipment through</font></TD>" & _
                                                "<TD><Font size=2>" & HtmlText(oRow("Unit")) & "&nbsp;</font></TD></TR>")
                ' The origin country is fixed text and is not read from the query.
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Shipment from</font></TD>" & _
                                                "<TD><Font size=2>India</font></TD></TR>")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Shipment To</font></TD>" & _
                                                "<TD><Font size=2>" & HtmlText(oRow("CountryName")) & "&nbsp;</font></TD></TR>")

                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Terms Of Payment</font></TD>" & _
                                                "<TD><Font size=2>" & HtmlText(oRow("Term1")) & "&nbsp;</font></TD></TR>")
                ' The doubled quote inside the string literal emits one quote character, so the
                ' Tolerance cell shows a lone quote mark followed by a non-breaking space.
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Tolerance</font></TD>" & _
                                                "<TD><Font size=2>""&nbsp;</font></TD></TR>")
                '---------------- End  ----------------------
                strHTML = strHTML & ("</Table><P></P>")
                '------------ Signature
                strHTML = strHTML & ("<Table width=500 border=0 cellSpacing =0>")
                ' The company name from the first row fills the signature block's opening line.
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Right><Font size=2>" & "for " & HtmlText(oRow("Company")) & "</font></TD></TR>")
                ' Trim(Nothing) returns an empty string, so this row and the next are blank
                ' spacers between the company line and the signatory line.
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Right><Font size=2>" & Trim(Nothing) & " &nbsp;</font></TD></TR>")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Right><Font size=2>" & Trim(Nothing) & " &nbsp;</font></TD></TR>")
                strHTML = strHTML & ("<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Right><Font size=2>" & "Authorized Signatory" & "</font></TD></TR>")
                strHTML = strHTML & ("</Table><P></P>")
                oRow = Nothing
            End If
            ' The whole page is built in memory and written in one call. Closing the writer also
            ' closes the underlying FileStream, so the later Close calls have no further effect.
            objStreamWriter.Write(strHTML)
            objStreamWriter.Close()
            objStream.Close()

            Dim obj As New frmReports
            ' The window is opened only after the file is closed, so it reads the complete page
            ' from the same path the stream wrote to.
            obj.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            obj.Show()
        Catch ex As Exception
            ' Covers failures from the file stream, the service call, a missing row and the ShipDt
            ' parse; for each of these no report window is opened.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Order Confirmation Report")
        Finally
            ' objStream is Nothing if the FileStream constructor itself failed. Otherwise this
            ' releases the file handle on every path, including the early exit for a zero id.
            If objStream IsNot Nothing Then objStream.Close()
        End Try

    End Sub

#End Region

End Class
