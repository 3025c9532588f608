' Builds an HTML order confirmation for one order and shows it in a report window. A SQL query
' built from the order id is sent to the web service, and the XML it returns is turned into a
' DataSet by GetDataSet. Fields from the first returned row are then written into HTML tables in a
' fixed file under the common application data folder. That file is then opened in a frmReports
' window. Any error is shown in a message box, and the Finally block closes the streams on every
' exit path.
Option Strict Off
Option Explicit On
Imports System.Xml
Imports System.IO
Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

    Private Const COLSEASON As Integer = 10
    Private Const COLSHIPMODE As Integer = 11
    Private Const COLSHIPPEDQTY As Integer = 12
    Private Const COLINVOICENO As Integer = 13
    Private Const COLBALANCEQTY As Integer = 14
    Private Const COLPENDINGVALUE As Integer = 15

    Private Sub OrderConfirmPrint(ByVal lngORderId As Long)

        Dim wService As New WovenServ.WovenService
        Dim wXMLDoc As New XmlDocument
        Dim wDset As New DataSet

        Dim i, j, lngRow As Long
        Dim strHead, strQry As String
        Dim dblTotCAlQty, dblRate As Double
        Dim wFs As FileStream = Nothing
        Dim wSw As StreamWriter = Nothing
        Try


            ' FileMode.Create truncates any earlier Report.html, so each call overwrites the same
            ' file.
            wFs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)

            wSw = New StreamWriter(wFs)

            ' strHead starts as Nothing, which VB concatenation treats as an empty string.
            strHead = strHead & "<Html><Body>"
            strHead = strHead & "<Table width=500 border=0 cellSpacing =0>"
            strHead = strHead & "<TR><TD Align=Center><Font size=4><B>Order Confirmation Report</B></font></TD></TR>"
            strHead = strHead & "</Table>"
            strHead = strHead & "<P></P>"


            ' A zero id returns here after the file was already created, so Report.html is left
            ' empty and no window opens; the Finally block still closes both streams.
            If Val(lngORderId) = 0 Then Exit Sub
            ' The tables are joined through the Where clause. Dates use SQL Server style 103,
            ' giving dd/mm/yyyy text, which the shipment-date parse below depends on. The id is
            ' appended as the numeric result of Val, not as quoted text.
            strQry = " Select OD.OrderId as OrderId,Company,Buyer, OD.OrderNo as OrderNo, OD.Style as Style,OD.ArtNo as ArtNo,"
            strQry = strQry & "B.Buyer,B.Addr1,B.Addr2,B.Area,B.City,B.Pincode,B.Country,B.State, "
            strQry = strQry & " OM.IPONO as IpoNo,convert(varchar(10),OM.IPODt,103) as IpoDt,CO.Country as CountryName,OM.Term1,"
            strQry = strQry & " S.Season as Season,"
            strQry = strQry & "convert(varchar(10),OD.OrderDt,103) as OrderDt,convert(varchar(10),OD.ShipDt,103) as ShipDt,Od.ShipMode,"
            strQry = strQry & "B.Person, Convert(varchar(10),OD.ShipDt,103) as ShipDt,G.Garment as Garment,"
            strQry = strQry & "OD.Qty as Qty,Od.Rate,(OD.RATe*OD.Qty)"
            strQry = strQry & " as amt,Od.Unit"
            strQry = strQry & " From tblOrderDtl OD, tblOrderHdr OM,tblCompanyMst C, "
            strQry = strQry & " tblBuyerMst B,  tblSeasonMst S,tblGarmentMst  G,tblCountryMst CO  "
            strQry = strQry & "Where OM.CompanyId=C.CompanyId and OM.BuyerId=B.BuyerId"
            strQry = strQry & " and S.SeasonId=OD.SeasonId  and G.GarmentId=Od.GarmentId"
            strQry = strQry & " and OM.Ipono = OD.Ipono And CO.CountryID=Od.CountryID "
            strQry = strQry & " and OrderId=" & Val(lngORderId)
            Dim strReturn As String = Nothing
            ' OuterXml serialises the node returned by the service so GetDataSet can rebuild
            ' tables from the XML text.
            strReturn = wService.ExecuteQuery(Trim(strQry)).OuterXml
            wDset = GetDataSet(strReturn, "")
            ' The result is saved to disk only when the C:\xml folder already exists.
            If Directory.Exists("C:\xml") Then wDset.WriteXml("C:\xml\OrderConf.xml")
            If Not wDset.Tables.Count = 0 Then
                Dim wDr As DataRow
                ' Only the first row is used, so further detail rows for the same order are
                ' ignored. If the table has no rows, this throws, the Catch shows the message, and
                ' no report opens.
                wDr = wDset.Tables(0).Rows(0)

                strHead = strHead & "<Table width=500 border=1 cellSpacing =0 >"


                strHead = strHead & "<TR><TD><Font size=2> IPO No - Date</font></TD><TD><Font size=2>" & Trim(wDr("IpoNo")) & " - " & Trim(wDr("IpoDt")) & "</font></TD></TR>"
                ' The trailing &nbsp; keeps a cell from being empty when the value is blank, so
                ' the cell still renders.
                strHead = strHead & "<TR><TD><Font size=2> Kind Attn </font></TD><TD><Font size=2>" & Trim(wDr("Person")) & "&nbsp;</font></TD></TR>"


                strHead = strHead & "</Table>"

                ' The two fixed confirmation sentences are emitted as borderless, absolutely
                ' positioned text inputs rather than plain text.
                strHead = strHead & " <INPUT language=""javascript"" id=""Text2"" style= ""Z-INDEX: 103; LEFT: 32px; WIDTH: 512px; BORDER-TOP-STYLE: none; BORDER-RIGHT-STYLE: none; BORDER-LEFT-STYLE: none; POSITION: absolute; TOP: 96px; HEIGHT: 20px; BORDER-BOTTOM-STYLE: none"" type= ""text"" size=""64"" value=""We confirm the following order with transshipment and partshipment allowed"" name=""Text2"">"
                strHead = strHead & " <br><INPUT language=""javascript"" id=""Text3"" style= ""Z-INDEX: 104; LEFT: 32px; WIDTH: 512px; BORDER-TOP-STYLE: none; BORDER-RIGHT-STYLE: none; BORDER-LEFT-STYLE: none; POSITION: absolute; TOP: 112px; HEIGHT: 20px; BORDER-BOTTOM-STYLE: none"" type=""text"" size=""62"" value=""Kindly open Irrevocable & Transferable Letter of Credit -At Sight"" name=""Text3""><br><br> "


                strHead = strHead & "<Table width=500 border=1 cellSpacing =0>"
                strHead = strHead & "<TR><TD><Font size=2> Order No - Date</font></TD><TD><Font size=2>" & Trim(wDr("OrderNo")) & " - " & Trim(wDr("OrderDt")) & "</font></TD></TR>"
                strHead = strHead & "<TR><TD><Font size=2> Buyer Name & Address</font></TD><TD><Font size=2>" & Trim(wDr("Buyer")) & ",</B>" & Trim(wDr("Addr1")) & "," & Trim(wDr("Addr2")) & ",</B>" & Trim(wDr("Area")) & ",</B>" & Trim(wDr("City")) & ": " & Trim(wDr("Pincode")) & ",</B>" & Trim(wDr("state")) & ",</B>" & Trim(wDr("Country")) & " </font></TD></TR>"
                strHead = strHead & "<TR><TD><Font size=2> Description Of Goods </font></TD><TD><Font size=2>" & Trim(wDr("Garment")) & "&nbsp;</font></TD></TR>"
                strHead = strHead & "<TR><TD><Font size=2> Style/ArtNO </font></TD><TD><Font size=2>" & Trim(wDr("Style")) & "/" & Trim(wDr("ArtNo")) & "&nbsp;</font></TD></TR>"
                ' Qty, Rate and Amt go through Val. Amt is computed in the query as Rate*Qty; for
                ' example, a rate of 2.5 and a quantity of 100 give 250.
                strHead = strHead & "<TR><TD><Font size=2> No Of Pcs. </font></TD><TD><Font size=2>" & Val(wDr("Qty")) & "&nbsp;</font></TD></TR>"
                strHead = strHead & "<TR><TD><Font size=2> Rate </font></TD><TD><Font size=2>" & Val(wDr("Rate")) & "&nbsp;</font></TD></TR>"
                strHead = strHead & "<TR><TD><Font size=2> Total Value </font></TD><TD><Font size=2>" & Val(wDr("Amt")) & "&nbsp;</font></TD></TR>"
                ' The day/month/year text is parsed with that fixed order, whatever the current culture.
                strHead = strHead & "<TR><TD><Font size=2> Date of Shipment </font></TD><TD><Font size=2>" & DateTime.ParseExact(Trim(wDr("ShipDt")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "&nbsp;</font></TD></TR>"
                ' The date parsed on the previous line is turned back into text by string
                ' concatenation, so its printed form follows the current culture.
                strHead = strHead & "<TR><TD><Font size=2> Mode of Shipment</font></TD><TD><Font size=2>" & Trim(wDr("ShipMode")) & "&nbsp;</font></TD></TR>"
                strHead = strHead & "<TR><TD><Font size=2> Shipment through</font></TD><TD><Font size=2>" & Trim(wDr("Unit")) & "&nbsp;</font></TD></TR>"
                ' The origin country is fixed text and is not read from the data.
                strHead = strHead & "<TR><TD><Font size=2> Shipment from</font></TD><TD><Font size=2>India</font></TD></TR>"
                strHead = strHead & "<TR><TD><Font size=2> Shipment To</font></TD><TD><Font size=2>" & Trim(wDr("CountryName")) & "&nbsp;</font></TD></TR>"
                strHead = strHead & "<TR><TD><Font size=2> Terms Of Payment</font></TD><TD><Font size=2>" & Trim(wDr("Term1")) & "&nbsp;</font></TD></TR>"
                ' The doubled quote writes one literal quote character into the Tolerance cell.
                strHead = strHead & "<TR><TD><Font size=2> Tolerance</font></TD><TD><Font size=2>""&nbsp;</font></TD></TR>"

                strHead = strHead & "</Table><P></P>"

                strHead = strHead & "<Table width=500 border=0 cellSpacing =0>"
                strHead = strHead & "<TR><TD Align=Right><Font size=2>for " & Trim(wDr("Company")) & "</font></TD></TR>"
                ' These two rows hold no data; they only add blank space above the signatory line.
                strHead = strHead & "<TR><TD Align=Right><Font size=2>" & Trim("") & " &nbsp;</font></TD></TR>"
                strHead = strHead & "<TR><TD Align=Right><Font size=2>" & Trim("") & " &nbsp;</font></TD></TR>"
                strHead = strHead & "<TR><TD Align=Right><Font size=2>Authorized Signatory</font></TD></TR>"
                strHead = strHead & "</Table><P></P>"
                wDr = Nothing
            End If

            ' When the query returned no tables, only the title block is written.
            wSw.Write(strHead)
            ' The writer is closed before navigation so the buffered HTML reaches the file before
            ' the browser control reads it; the later closes in Finally do nothing further.
            wSw.Close()
            wFs.Close()

            Dim objRpt1 As New frmReports
            ' The browser control loads the file written just above.
            objRpt1.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            objRpt1.Show()
        Catch ex As Exception
            ' Any failure, such as a shipment date not in dd/MM/yyyy form, a missing column or a
            ' service error, ends here, and no report window is shown.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Order Confirmation Report")
        Finally
            ' Finally also runs after the early Exit Sub and after an exception, so the file
            ' handle is released in both cases.
            If wSw IsNot Nothing Then wSw.Close()
            If wFs IsNot Nothing Then wFs.Close()
        End Try

    End Sub


End Class
