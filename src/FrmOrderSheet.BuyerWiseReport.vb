Imports System.Data.SqlClient
Imports System.Web.Mail
Imports System.Object
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Net
Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form

#Region "Help Methods"
    ''' <summary>
    ''' Builds an optional company/buyer filter, opens the IPO search with the typed IPO text, and
    ''' on a confirmed pick loads the chosen IPO into the text boxes and the form-level fields, then
    ''' looks up its ship date. A company Tag of zero, empty or non-numeric (Val gives 0) adds no
    ''' company filter.
    ''' </summary>
    Public Sub IpoHelpDtl(Optional ByVal Repeat As Boolean = False)
        Dim objCache As New clsGblSearch
        Dim strCond As String
        Dim arrValues(0) As Object
        If Val(txtCompany.Tag) <> 0 Then
            strCond = " And CompanyId=" & Val(txtCompany.Tag)
        End If
        ' The buyer filter applies only to positive ids, while the company filter above applies to
        ' any nonzero id. The clauses are appended, so company 3 and buyer 7 give " And
        ' CompanyId=3 And BuyerId=7".
        If Val(txtBuyer.Tag) > 0 Then
            strCond = strCond & " And BuyerId=" & Val(txtBuyer.Tag)
        End If
        Dim strSqlshp As String
        Dim retval As clsGblSearch.IPONO
        retval = objCache.IPOHelp(Trim(txtIpono.Text), strCond, True, False, False, 1)
        ' Form state changes only when the search reports a confirmed pick in Ret; otherwise every
        ' field keeps its previous value.
        If retval.Ret = True Then
            txtIpono.Text = Val(retval.Ipono)
            txtOrderNo.Text = Trim(retval.OrderNo)
            txtOrderNo.Tag = Trim(retval.Orderid)
            txtBuyer.Text = Trim(retval.Buyer)
            txtBuyer.Tag = Val(retval.BuyerID)
            txtCompany.Text = Trim(retval.Company)
            txtCompany.Tag = Val(retval.CompanyID)
            txtTotalQty.Text = Val(retval.Qty)

            ' These copies of the selection live in form-level fields, so they stay set after this
            ' call returns.
            StrOrderNo = Trim(retval.OrderNo)
            StrStyle = Trim(retval.Style)
            StrArtNo = Trim(retval.Article)
            StrGarment = Trim(retval.Garment)
            lngGarmentId = Val(retval.GarmentId)
            lngIpono = Val(retval.Ipono)

            ' The lookup keys on the order id stored in txtOrderNo.Tag a few lines above, so it
            ' has to run after that assignment. As used here, GetColumnValue returns "Y" in
            ' element 0 when a value was found and the value in element 1. On any other result
            ' StrShipdt is not cleared and keeps the ship date of an earlier pick.
            strSqlshp = "Select ShipDt from tblOrderDtl where Orderid=" & Val(txtOrderNo.Tag)
            arrValues = GetColumnValue(strSqlshp)
            If arrValues(0) = "Y" Then
                StrShipdt = DtToYMD(arrValues(1))
            End If
        End If

    End Sub
    ''' <summary>
    ''' A lighter IPO search that fills only the IPO, its order id, the buyer and the total
    ''' quantity. It leaves the company box and the form-level order fields untouched.
    ''' </summary>
    Private Sub IPOList()
        Dim objCache As New clsGblSearch
        Dim strCond As String
        If Val(txtCompany.Tag) <> 0 Then
            ' These clauses use the M and B table aliases, unlike the unaliased columns in
            ' IpoHelpDtl. Because the text is spliced into the query that IPONOHelpOnly runs,
            ' those aliases must exist in that query.
            strCond = " And M.CompanyId = " & Val(txtCompany.Tag)
        End If

        If Val(txtBuyer.Tag) > 0 Then
            strCond = strCond & " and B.BuyerId=" & Val(txtBuyer.Tag)
        End If
        Dim retval As clsGblSearch.IPOsOnly
        retval = objCache.IPONOHelpOnly(Trim(txtIpono.Text), strCond, True, False, False, 0)
        If retval.Ret = False Then
            Exit Sub
        Else
            txtIpono.Text = retval.IPONO
            ' Here txtIpono.Tag holds the order id, not the IPO number.
            ' Win_BuyerOrderColorandSizeWisePrint passes this Tag to RetriveImage.
            txtIpono.Tag = Val(retval.OrderId)
            txtBuyer.Text = retval.Buyer
            txtBuyer.Tag = retval.buyerId
            txtTotalQty.Text = Val(retval.TotalQty)
            objCache = Nothing
            retval = Nothing
        End If
    End Sub
#End Region

#Region "Report Methods"
    ''' <summary>
    ''' Convert.ToString turns Nothing or DBNull into an empty string before encoding. HtmlEncode
    ''' escapes markup characters, so a field such as "A&amp;B &lt;x&gt;" shows as literal text
    ''' rather than being read as HTML.
    ''' </summary>
    Private Shared Function HtmlCell(ByVal value As Object) As String
        Return WebUtility.HtmlEncode(Convert.ToString(value))
    End Function

    ''' <summary>
    ''' Runs an order query and a country query through the web service, turns each XML result into
    ''' a DataSet, and builds one HTML page. The page has a header table, an order list, an optional
    ''' country table and optional packing instructions. It writes the page to Report.html and shows
    ''' it in a new frmReports. strCond is appended after WHERE clauses, so it must be empty or
    ''' begin with " And". TOTALQTY is printed as given and is not recomputed from the rows.
    ''' </summary>
    Public Sub Win_BuyerWiseReport(ByVal strCond As String, ByVal TOTALQTY As Long)
        Dim Htmltext As String
        Dim DsBuyer As New DataSet
        Dim fs As FileStream
        Dim i As Integer
        Dim strSql As String, strSqlencrypt As String
        Dim StrSqls As String
        Dim StreamWriter As StreamWriter
        '****Web Service Code
        Dim objService As New WovenServ.WovenService
        Dim strSql1encrypt As String
        Dim ds As New DataSet
        ' The seven tables are joined through equality tests in the WHERE clause. Dates use SQL
        ' Server style 103 (dd/mm/yyyy), and any OrderType other than 'B' is labelled Sample.
        strSql = "SELECT Distinct (O.OrderId) as OrderId,O.Qty as Qty,O.OrderNo as OrderNo,Company as Company, Buyer as Buyer, C.ShCode as CompShCode,B.ShCode as BuyShCode, " _
            & " convert(Varchar(10),H.Ipono) + '-' +  Convert(Varchar(10),H.IpoDt,103) As Ipo," _
            & "H.Term1 + '/' + H.Term2 As Terms, " _
            & " Case When OrderType  = 'B' then 'Bulk' else  'Sample' End as OrderType, " _
            & " Convert(Varchar(20),Style) + '/' + Convert(Varchar(20),ArtNo)  as StyleArt," _
            & " convert(Varchar(10),OrderDt,103) as OrderDt,Convert(Varchar(10),ShipDt,103) as ShipDt," _
            & " G.Garment,Co.Country,S.Season,H.Label " _
            & " from tblCompanyMst C , tblBuyerMst B, tblOrderHdr H,tblOrderDtl O,tblGarmentMst G,tblcountryMst Co,tblSeasonMst S" _
            & " Where S.SeasonId  = O.SeasonId and O.CountryId  = Co.countryId and O.GarmentId  = G.GarmentId and " _
            & " c.companyid = H.companyid And B.Buyerid = H.Buyerid and O.Ipono  = H.Ipono " & Trim(strCond) & ""
        '********web service code
        strSqlencrypt = objService.ExecuteQuery(strSql).OuterXml
        ' The service returns an XML node, and its OuterXml text is what GetDataSet parses into
        ' tables.
        DsBuyer = GetDataSet(strSqlencrypt, "")

        ' "1=1" gives strCond's leading " And" something to attach to. The sort by Orderid,
        ' OrderSlno and Conslno keeps rows of the same IPO, order and style next to each other,
        ' which the blank-repeat logic in the country table depends on.
        StrSqls = " Select * from qryCountryOrders as O where 1=1 " & Trim(strCond) & " Order by Orderid,OrderSlno,Conslno "
        '********web service code
        strSql1encrypt = objService.ExecuteQuery(StrSqls).OuterXml
        ds = GetDataSet(strSql1encrypt, "")

        ' Only the country result is checked here; when it has no table the report stops before
        ' any HTML or file is written.
        If ds.Tables.Count = 0 Then
            MsgBox("Datas required for country wise report not found")
            Exit Sub
        End If
        If DsBuyer.Tables.Count > 0 Then
            Dim drBuyer As DataRow
            ' Header values come from the first order row alone, so every row is expected to share
            ' the same company, buyer, IPO, terms and label.
            drBuyer = DsBuyer.Tables(0).Rows(0)
            Htmltext = Htmltext + "<Html><Body>"
            Htmltext = Htmltext + "<center><Font Face='Courier New' size=4 ><u><b>Buyer Order Report</b></u></font></center><BR>"
            Htmltext = Htmltext + "<Table width=700 border=1 CellSpacing  = 0 >"
            Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Company</TD>" _
                & "<TD><Font size=2>&nbsp;" & HtmlCell(Trim(drBuyer("Company"))) & "</font></TD>"
            Htmltext = Htmltext + "<TD><Font size=2>Company ShortCode</font></TD>" _
                & "<TD><Font size=2>&nbsp;" & HtmlCell(Trim(drBuyer("CompShCode"))) & "</font></TD></TR>"

            Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Buyer</font></TD>" _
                & "<TD><Font size=2>&nbsp;" & HtmlCell(Trim(drBuyer("Buyer"))) & "</font></TD>"
            Htmltext = Htmltext + "<TD><Font size=2>Buyer ShortCode</font></TD>" _
                & "<TD><Font size=2>&nbsp;" & HtmlCell(Trim(drBuyer("BuyShCode"))) & "</font></TD></TR>"

            Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>IPO No/Date</font></TD>" _
                & "<TD><Font size=2>&nbsp;" & HtmlCell(Trim(drBuyer("ipo"))) & "</font></TD>"
            Htmltext = Htmltext + "<TD><Font size=2>Total Quantity</font></TD>" _
                & "<TD><Font size=2>&nbsp;" & Val(TOTALQTY) & "</font></TD></TR>"

            Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Payment Terms</font></TD>" _
                & "<TD><Font size=2>&nbsp;" & HtmlCell(Trim(drBuyer("Terms"))) & "</font></TD>"
            Htmltext = Htmltext + "<TD><Font size=2>Order Type</font></TD>" _
                & "<TD><Font size=2>&nbsp;" & HtmlCell(Trim(drBuyer("OrderType"))) & "</font></TD>"

            Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Label</font></TD>" _
                & "<TD><Font size=2>&nbsp;" & HtmlCell(Trim(drBuyer("Label"))) & "</font></TD>"
            Htmltext = Htmltext + "<TD><Font size=2>&nbsp;</font></TD>" _
                & "<TD><Font size=2>&nbsp;</font></TD></TR>"

            Htmltext = Htmltext + "</Table>"
            drBuyer = Nothing

            Htmltext = Htmltext + "<BR><Table width=700 border=1 CellSpacing  = 0 >"

            Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray>"
            Htmltext = Htmltext + "<TD><Font size=2>Order</TD>"
            Htmltext = Htmltext + "<TD><Font size=2>Style/ArtNo</font></TD>"
            Htmltext = Htmltext + "<TD><Font size=2>OrderDt</font></TD>"
            Htmltext = Htmltext + "<TD><Font size=2>Qty</font></TD>"
            Htmltext = Htmltext + "<TD><Font size=2>ShipDt</font></TD>"
            Htmltext = Htmltext + "<TD><Font size=2>Garment</font></TD>"
            Htmltext = Htmltext + "<TD><Font size=2>Country</font></TD>"
            Htmltext = Htmltext + "<TD><Font size=2>Season</font></TD>"
            Htmltext = Htmltext + "</TR>"

            ' Emits one detail row per order row, in the order the query returned them.
            For i = 0 To DsBuyer.Tables(0).Rows.Count - 1
                Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(Trim(DsBuyer.Tables(0).Rows(i)("OrderNo"))) & "</TD>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(Trim(DsBuyer.Tables(0).Rows(i)("StyleArt"))) & "</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(Trim(DsBuyer.Tables(0).Rows(i)("OrderDt"))) & "</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(Trim(DsBuyer.Tables(0).Rows(i)("Qty"))) & "</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(Trim(DsBuyer.Tables(0).Rows(i)("ShipDt"))) & "</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(Trim(DsBuyer.Tables(0).Rows(i)("Garment"))) & "</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(Trim(DsBuyer.Tables(0).Rows(i)("Country"))) & "</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(Trim(DsBuyer.Tables(0).Rows(i)("Season"))) & "</font></TD>"
                Htmltext = Htmltext + "</TR>"
            Next i

            Htmltext = Htmltext + "</Table>"
        End If
        ' The first country row is written in full. Each later row is compared with the row before
        ' it, and its IPO, order and style cells are left blank when they repeat. Quantities are
        ' summed for the closing Total row.
        If ChkCtryWise.Checked = True Then
            With ds
                Htmltext = Htmltext + "<BR><Table width=700 border=1 CellSpacing  = 0 >"
                Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>IpoNo</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>OrderNo</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>Style</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>Country</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>Destination</font></TD>"
                Htmltext = Htmltext + "<TD align = center><Font size=2>Qty</font></TD></TR>"

                Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>" & HtmlCell(.Tables(0).Rows(0)("Ipono")) & "</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(.Tables(0).Rows(0)("OrderNo")) & "</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(.Tables(0).Rows(0)("Style")) & "</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(.Tables(0).Rows(0)("Country")) & "</font></TD>"
                Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(.Tables(0).Rows(0)("Dest")) & "</font></TD>"
                Htmltext = Htmltext + "<TD align = right><Font size=2>" & HtmlCell(.Tables(0).Rows(0)("Qty")) & "</font></TD></TR>"

                Dim Total As Integer
                ' Val yields 0 for a non-numeric quantity. Quantities 100, 250 and 50 give a Total
                ' of 400.
                Total = Val(.Tables(0).Rows(0)("Qty"))
                Dim j As Integer
                For j = 1 To .Tables(0).Rows.Count - 1
                    ' Each column is compared with the previous row on its own. For rows (5, A),
                    ' (5, A), (5, B), the second row shows blanks for IPO and order, and the third
                    ' shows a blank IPO and "B".
                    If Trim(.Tables(0).Rows(j - 1)("Ipono")) <> Trim(.Tables(0).Rows(j)("Ipono")) Then
                        Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>" & HtmlCell(.Tables(0).Rows(j)("Ipono")) & "</font></TD>"
                    Else
                        Htmltext = Htmltext + "<TD><Font size=2>&nbsp;</font></TD>"
                    End If
                    If Trim(.Tables(0).Rows(j - 1)("OrderNo")) <> Trim(.Tables(0).Rows(j)("OrderNo")) Then
                        Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(.Tables(0).Rows(j)("OrderNo")) & "</font></TD>"
                    Else
                        Htmltext = Htmltext + "<TD><Font size=2>&nbsp;</font></TD>"
                    End If
                    If Trim(.Tables(0).Rows(j - 1)("Style")) <> Trim(.Tables(0).Rows(j)("Style")) Then
                        Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(.Tables(0).Rows(j)("Style")) & "</font></TD>"
                    Else
                        Htmltext = Htmltext + "<TD><Font size=2>&nbsp;</font></TD>"
                    End If
                    Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(.Tables(0).Rows(j)("Country")) & "</font></TD>"
                    Htmltext = Htmltext + "<TD><Font size=2>" & HtmlCell(.Tables(0).Rows(j)("Dest")) & "</font></TD>"
                    Htmltext = Htmltext + "<TD align=right><Font size=2>" & HtmlCell(.Tables(0).Rows(j)("Qty")) & "</font></TD></TR>"
                    Total = Total + Val(.Tables(0).Rows(j)("Qty"))
                Next j

                ' The label spans the first five columns so that the sum lines up under Qty.
                Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray><TD colspan=5><Font size=2 ><strong>Total</strong></font></TD>"
                Htmltext = Htmltext + "<TD align=right><Font size=2><strong>" + Total.ToString + "</strong></font></TD></TR>"


                Htmltext = Htmltext + "</Table><P></P>"
            End With
        End If

        If chkPckInst.Checked = True Then
            Dim StrSql2 As String
            Dim ds2 As New DataSet
            Dim Strsql2encrypt As String
            ' The packing query keys on the numeric value of the IPO text box, not on strCond; an
            ' empty box becomes 0.
            StrSql2 = " Select Ins from tblOrderPckDtl where IPONO = " & Val(Trim(txtIpono.Text)) & " Order by SlNo "
            '********web service code
            Strsql2encrypt = objService.ExecuteQuery(StrSql2).OuterXml
            ds2 = GetDataSet(Strsql2encrypt, "")

            If ds2.Tables.Count > 0 Then
                Htmltext = Htmltext + "<BR><Font Face=Verdana size=2 ><u><b>Packing Instructions</b></u></font><br>"
                Htmltext = Htmltext + "<BR><Table width=700 bordercolordark = white bordercolorlight = gray border=1 CellSpacing  = 0 >"
                Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray>"
                Htmltext = Htmltext + "<TD><font face = verdana size = 2 align = center width = 4%>SlNo</font></td>"
                Htmltext = Htmltext + "<TD><font face = verdana align = center size = 2>Instructions</font></td>"
                Htmltext = Htmltext + "</TR>"
                Dim k As Integer

                For k = 0 To ds2.Tables(0).Rows.Count - 1

                    Htmltext = Htmltext + "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' The serial shown is the row's position plus one, not the stored SlNo,
                    ' although rows are sorted by SlNo.
                    Htmltext = Htmltext + "<TD><font face = verdana align = center size = 2>" & (k + 1).ToString & "</font></td>"
                    Htmltext = Htmltext + "<TD><font face = verdana size = 2>" & HtmlCell(ds2.Tables(0).Rows(k)("Ins")) & "</Font></td>"
                    Htmltext = Htmltext + "</TR>"
                Next
            End If
        End If

        Htmltext = Htmltext & "</Body></Html>"

        'create file for a HTMl
        fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
        ' The FileStream was opened with FileMode.Create, so each run replaces the Report.html
        ' written by any earlier report, including the colour/size print.
        StreamWriter = New StreamWriter(fs)
        StreamWriter.Write(Htmltext)
        ' Closing the writer flushes the text to disk, which must happen before the viewer
        ' navigates to the file.
        StreamWriter.Close()
        fs.Close()

        ' Every run opens a new viewer window that loads the saved file from disk.
        Dim Report As New frmReports
        Report.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        Report.Show()
        ' The cursor is reset only on this path; the early exit above leaves it unchanged.
        Cursor = Cursors.Default
    End Sub
#End Region

End Class
