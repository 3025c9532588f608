Imports System.Xml
Imports System.Data.SqlClient
Imports System.Web.Mail
Imports System.IO
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.EventArgs
Imports vb = Microsoft.VisualBasic


Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one HTML report and shows it in a frmReports window. The report has a header taken
    ''' from the first order row, and each order row gets a detail table and colour assortment
    ''' tables. Country-wise matrices and packing instructions are added when their checkboxes are
    ''' set. strCond is appended verbatim after the fixed join conditions, so it must be a complete
    ''' SQL fragment beginning with a connective such as "and". TOTALQTY is printed as given; it is
    ''' not computed here.
    ''' </summary>
    Sub Win_BuyerOrderColorWisePrint(ByVal strCond As String, ByVal TOTALQTY As Long)
        Dim flag As Integer, rs As DataSet, strHtml As String, strQty As Integer, X As Integer
        Dim strAssort As String, strRep As FileStream, strOrders As StreamWriter, i As Integer
        Dim strCntryData As String, rsAssort As DataSet
        Dim wsBuyOrd As WovenServ.WovenService, strQuery As String
        Dim strXML As String
        Dim rw As DataRow, rw1 As DataRow
        Dim rwASs As DataRow

        ' The nested checks exit only when both boxes are cleared. Every later assortment section
        ' depends on at least one of them, so without this guard the report would hold only
        ' headers.
        If ChkBuyerPrice.Checked = False Then
            If ChkFactoryPrice.Checked = False Then
                MsgBox("Either Actual or Allowance assortment must be checked", vbInformation + vbOKOnly, Me.Text)
                Exit Sub
            End If
        End If
        ' AlrShown is shared with CountryOrderNew. Resetting it here lets the country-data "not
        ' found" message appear at most once per report, however many orders are listed.
        AlrShown = False
        rs = New DataSet
        rsAssort = New DataSet
        wsBuyOrd = New WovenServ.WovenService

        ' Joins company, buyer, order header, order detail, garment, country and season. Dates use
        ' SQL Server style 103 (dd/mm/yyyy), so OrderDt 2024-03-05 becomes "05/03/2024". Ipo joins
        ' Ipono and IpoDt with a dash, and OrderType maps 'B' to Bulk and anything else to Sample.
        strQuery = "SELECT Distinct (O.OrderId) as OrderId,O.Qty as Qty,O.OrderNo as OrderNo,Company as Company, Buyer as Buyer, " & _
                    "C.ShCode as CompShCode,B.ShCode as BuyShCode, " & _
                    " convert(Varchar(10),H.Ipono) + '-' +  Convert(Varchar(10),H.IpoDt,103) As Ipo,H.Term1 + '/' + H.Term2 As Terms, " & _
                    " Case When OrderType  = 'B' then 'Bulk' else  'Sample' End as OrderType, " & _
                    " Convert(Varchar(20),Style) + '/' + Convert(Varchar(20),ArtNo)  as StyleArt, " & _
                    "convert(Varchar(10),OrderDt,103) as OrderDt,Convert(Varchar(10),ShipDt,103) as ShipDt, " & _
                    "G.Garment,Co.Country,S.Season,H.Label " & _
                    " from tblCompanyMst C , tblBuyerMst B, tblOrderHdr H,tblOrderDtl O,tblGarmentMst G,tblcountryMst Co,tblSeasonMst S" & _
                    " Where S.SeasonId  = O.SeasonId and O.CountryId  = Co.countryId and " & _
                    "O.GarmentId  = G.GarmentId and  " & _
                    "c.companyid = H.companyid And B.Buyerid = H.Buyerid and O.Ipono  = H.Ipono " & Trim(strCond)

        ' The service returns the result as XML, and GetDataSet turns that XML text into a
        ' DataSet. A result with no tables skips the whole order section and goes straight to
        ' packing instructions.
        strXML = wsBuyOrd.ExecuteQuery(strQuery).OuterXml
        rs = GetDataSet(strXML, "")
        If rs.Tables.Count > 0 Then
            ' Company, buyer, IPO, terms, order type and label in the header all come from the
            ' first row only. Values on later rows appear only through the per-order columns
            ' below.
            rw = rs.Tables(0).Rows(0)
            strHtml = strHtml & "<Html><Body>"
            strHtml = strHtml & "<center><Font Face='Courier New' size=4 ><u><b>Buyer Order Report</b></u></font></center><BR>"
            strHtml = strHtml & "<Table width=700 border=1 CellSpacing  = 0 >"
            strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Company</TD><TD><Font size=2>&nbsp;" & Trim(CStr(rw.Item("Company"))) & "</font></TD>"
            strHtml = strHtml & "<TD><Font size=2>Company ShortCode</font></TD><TD><Font size=2>&nbsp;" & Trim(CStr(rw.Item("CompShCode"))) & "</font></TD></TR>"
            strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Buyer</font></TD><TD><Font size=2>&nbsp;" & Trim(CStr(rw.Item("Buyer"))) & "</font></TD>"
            strHtml = strHtml & "<TD><Font size=2>Buyer ShortCode</font></TD><TD><Font size=2>&nbsp;" & Trim(CStr(rw.Item("BuyShCode"))) & "</font></TD></TR>"
            strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>IPO No/Date</font></TD><TD><Font size=2>&nbsp;" & Trim(CStr(rw.Item("ipo"))) & "</font></TD>"
            ' Total Quantity shows the caller's TOTALQTY, not a sum of the Qty column fetched
            ' here.
            strHtml = strHtml & "<TD><Font size=2>Total Quantity</font></TD><TD><Font size=2>&nbsp;" & CStr(Val(TOTALQTY)) & "</font></TD></TR>"
            strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Payment Terms</font></TD><TD><Font size=2>&nbsp;" & Trim(CStr(rw.Item("Terms"))) & "</font></TD>"
            strHtml = strHtml & "<TD><Font size=2>Order Type</font></TD><TD><Font size=2>&nbsp;" & Trim(CStr(rw.Item("OrderType"))) & "</font></TD>"
            strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Label</font></TD><TD><Font size=2>&nbsp;" & Trim(CStr(rw.Item("Label"))) & "</font></TD>"
            strHtml = strHtml & "<TD><Font size=2>&nbsp;</font></TD><TD><Font size=2>&nbsp;</font></TD></TR>"

            strHtml = strHtml & "</Table>"
            ' From here on, rows are read by index from rs.Tables(0) rather than through rw.
            rw = Nothing
            ' Each result row produces, in order: a one-row detail table, the Actual and/or
            ' Allowance colour tables, and then, optionally, the country-wise matrices for that
            ' OrderId.
            For i = 0 To (rs.Tables(0).Rows.Count - 1)
                strHtml = strHtml & "<BR><Table width=700 border=1 CellSpacing  = 0 >"
                strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strHtml = strHtml & "<TD><Font size=2>Order</TD>"
                strHtml = strHtml & "<TD><Font size=2>Style/ArtNo</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>OrderDt</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>Qty</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>ShipDt</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>Garment</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>Country</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>Season</font></TD>"
                strHtml = strHtml & "</TR>"
                strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strHtml = strHtml & "<TD><Font size=2>" & Trim(CStr(rs.Tables(0).Rows(i).Item("OrderNo"))) & "</TD>"
                strHtml = strHtml & "<TD><Font size=2>" & Trim(CStr(rs.Tables(0).Rows(i).Item("StyleArt"))) & "</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>" & Trim(CStr(rs.Tables(0).Rows(i).Item("OrderDt"))) & "</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>" & Trim(CStr(rs.Tables(0).Rows(i).Item("Qty"))) & "</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>" & Trim(CStr(rs.Tables(0).Rows(i).Item("ShipDt"))) & "</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>" & Trim(CStr(rs.Tables(0).Rows(i).Item("Garment"))) & "</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>" & Trim(CStr(rs.Tables(0).Rows(i).Item("Country"))) & "</font></TD>"
                strHtml = strHtml & "<TD><Font size=2>" & Trim(CStr(rs.Tables(0).Rows(i).Item("Season"))) & "</font></TD>"
                strHtml = strHtml & "</TR>"
                strHtml = strHtml & "</Table><BR>"

                strQuery = ""
                ' A new DataSet and a new service instance are created for every order, so one
                ' order's assortment rows cannot leak into the next.
                rsAssort = New DataSet
                wsBuyOrd = New WovenServ.WovenService

                ' Rows are grouped per colour serial number and colour for the current OrderId
                ' only. OrderQty (the sum of D.OrderQty) feeds the Actual table, and AssQty (the
                ' sum of D.Qty) plus H.Allow feed the Allowance table. Val makes the OrderId
                ' numeric before it is concatenated.
                strQuery = "select O.OrderId,H.color as Color, " & _
                            " H.colorSlNo as colorSlNo, " & _
                            " Sum(D.OrderQty) as OrderQty,sum(D.Qty) as AssQty,H.Allow " & _
                            " from  tblAssortHdr H,tblAssortDtl D,tblOrderDtl O " & _
                            " where O.OrderId  = D.OrderId and H.colorSlNo = D.colorSlNo and " & _
                            " O.OrderId = H.OrderId  and D.OrderId  = " & Val(rs.Tables(0).Rows(i).Item("OrderId")) & _
                            " Group by H.colorslNo,D.Color,O.OrderId,H.color,H.Allow"

                strXML = wsBuyOrd.ExecuteQuery(strQuery).OuterXml
                rsAssort = GetDataSet(strXML, "")

                If rsAssort.Tables.Count > 0 Then
                    If ChkBuyerPrice.Checked = True Then
                        ' strAssort is appended to here, not assigned. It is emptied after each
                        ' order, so this table always starts from the heading.
                        strAssort = strAssort & "<H5>Actual Assortment</H5>"
                        flag = CInt(rsAssort.Tables(0).Rows(0).Item("ColorSlNo"))
                        strAssort = strAssort & "<Table Border  =1 CellSpacing  = 0 and Width = 400>"
                        strAssort = strAssort & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        strAssort = strAssort & "<TD><Font size=2>&nbsp; Color </font></TD>"
                        strAssort = strAssort & "<TD><Font size=2>&nbsp; Qty </font></TD>"
                        strAssort = strAssort & "</TR>"

                        ' One table row per colour group; for example, Red 100 and Blue 50 give
                        ' two rows under the Color/Qty header.
                        For X = 0 To (rsAssort.Tables(0).Rows.Count - 1)
                            rwASs = rsAssort.Tables(0).Rows(X)
                            strAssort = strAssort & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            strAssort = strAssort & "<TD><Font size=2>&nbsp;" & Trim(CStr(rwASs.Item("Color"))) & "</font></TD>"
                            strAssort = strAssort & "<TD><Font size=2>&nbsp;" & Trim(CStr(rwASs.Item("OrderQty"))) & "</font></TD>"
                            strqty = strqty + Val(rwASs.Item("OrderQty"))
                            strAssort = strAssort & "</TR>"
                            rwASs = Nothing
                        Next
                        ' The Actual table is copied into strHtml now because the Allowance block
                        ' below replaces strAssort instead of appending to it.
                        strHtml = strHtml & strAssort & "</Table><P></P>"
                    End If
                    If ChkFactoryPrice.Checked = True Then
                        ' Plain assignment starts a fresh string. The Actual content already
                        ' written to strHtml is not repeated.
                        strAssort = "<H5>With Allowance Assortment</H5>"
                        flag = CInt(rsAssort.Tables(0).Rows(0).Item("ColorSlNo"))
                        strAssort = strAssort & "<Table Border  =1 CellSpacing  = 0 and Width = 400>"
                        strAssort = strAssort & "<TR bordercolordark=White  bordercolorlight=Gray>"
                        strAssort = strAssort & "<TD><Font size=2>&nbsp; Color </font></TD>"
                        strAssort = strAssort & "<TD><Font size=2>&nbsp; Qty </font></TD>"
                        strAssort = strAssort & "<TD><Font size=2>&nbsp; Allow </font></TD>"
                        strAssort = strAssort & "</TR>"

                        ' Same colour rows as the Actual table, but showing the assortment
                        ' quantity and each colour header's Allow value.
                        For X = 0 To rsAssort.Tables(0).Rows.Count - 1
                            rwAss = rsAssort.Tables(0).Rows(X)
                            strAssort = strAssort & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            strAssort = strAssort & "<TD><Font size=2>&nbsp;" & Trim(CStr(rwAss.Item("Color"))) & "</font></TD>"
                            strAssort = strAssort & "<TD><Font size=2>&nbsp;" & Trim(CStr(rwAss.Item("AssQty"))) & "</font></TD>"
                            strAssort = strAssort & "<TD><Font size=2>&nbsp;" & Trim(CStr(rwAss.Item("Allow"))) & "</font></TD>"
                            strqty = strqty + Val(rwAss.Item("AssQty"))
                            strAssort = strAssort & "</TR>"
                            rwAss = Nothing
                        Next
                        strHtml = strHtml & strAssort & "</Table><P></P>"
                    End If
                End If
                ' Cleared after every order, whichever boxes were checked, so the next order's
                ' Actual table does not carry this order's rows.
                strAssort = ""

                ' A failure inside CountryOrderNew is reported and the report continues.
                ' strCntryData stays empty, so this order simply has no country section.
                If ChkCtryWise.Checked = True Then
                    strCntryData = ""
                    Try

                        strCntryData = CountryOrderNew(Val(rs.Tables(0).Rows(i).Item("OrderId")))

                    Catch exp As Exception
                        MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
                    End Try

                    strHtml = strHtml & strCntryData
                End If
            Next
        End If
        ' Packing instructions are keyed on the IPO typed in txtIpono, not on the IPOs in the
        ' query result. rs is reused for them, and wsBuyOrd is the last service instance created
        ' above.
        If chkPckInst.Checked = True Then
            strQuery = " Select Ins from tblOrderPckDtl where IPONO = " & Val(Trim(txtIpono.Text)) & " Order by SlNo "
            strXML = wsBuyOrd.ExecuteQuery(strQuery).OuterXml
            rs = GetDataSet(strXML, "")
            If rs.Tables.Count > 0 Then
                strHtml = strHtml & "<BR><Font Face=Verdana size=2 ><u><b>Packing Instructions</b></u></font><br>"
                strHtml = strHtml & "<BR><Table width=700 bordercolordark = white bordercolorlight = gray border=1 CellSpacing  = 0 >"
                strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                strHtml = strHtml & "<TD><font face = verdana size = 2 align = center width = 4%>SlNo</font></td>"
                strHtml = strHtml & "<TD><font face = verdana align = center size = 2>Instructions</font></td>"
                strHtml = strHtml & "</TR>"
                ' flag now serves as the row index. The serial printed is position + 1, not the
                ' stored SlNo, so rows with SlNo 2, 5 and 9 show as 1, 2 and 3.
                For flag = 0 To rs.Tables(0).Rows.Count - 1
                    strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    strHtml = strHtml & "<TD><font face = verdana align = center size = 2>" & (flag + 1).ToString & "</font></td>"
                    strHtml = strHtml & "<TD><font face = verdana size = 2>" & rs.Tables(0).Rows(flag).Item("Ins") & "</Font></td>"
                    strHtml = strHtml & "</TR>"
                Next
            End If
        End If
        strHtml = strHtml & "</Body></Html>"
        ' FileMode.Create replaces any earlier Report.html in the common application data folder.
        ' Each run therefore overwrites the previous report.
        strRep = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
        strOrders = New StreamWriter(strRep)
        strOrders.Write(strHtml)
        ' The writer and stream are closed before navigation, so the whole HTML is flushed to disk
        ' before the browser control reads the file.
        strOrders.Close()
        strRep.Close()
        Dim objFrmRep As New frmReports
        objFrmRep.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        objFrmRep.Show()
        ' CountryOrderNew leaves the wait cursor on when it succeeds, so the cursor is reset here
        ' once the report window is shown.
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns an HTML fragment of colour × country/destination matrices for one order, built from
    ''' the service's country sheet. Table 0 lists country columns with a Conslno, table 1 lists
    ''' colours, and table j + 2 holds colour j's quantities per Conslno. Returns Nothing when
    ''' loading fails or fewer than two tables arrive; the caller treats this as empty text.
    ''' </summary>
    Private Function CountryOrderNew(ByVal lngOrderId As Long) As String
        Dim objWSOrder As WovenServ.WovenService
        Dim strXML As String
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim dsOrder As DataSet = New DataSet
        Dim j As Integer, ActTotal As Integer
        Dim strHTML As String, k As Integer, AllTotal As Integer
        Dim objclsSearch As New clsGblSearch
        Dim objOrderSheet As clsGblSearch.SampleType
        Dim strQuery As String
        objWSOrder = New WovenServ.WovenService
        ' On success the function never resets this cursor; the caller does that at the end of the
        ' report.
        Me.Cursor = Cursors.WaitCursor
        ' Service, XML-load and conversion errors are caught together. The user sees the message
        ' and the function exits with its default return value.
        Try
            strQuery = objWSOrder.OrderSheetCntry(lngOrderId).OuterXml

            Dim objXmlDoc As New XmlDocument
            objXmlDoc.LoadXml(strQuery)

            dsOrder = cnvtToDs(objXmlDoc)
        Catch exp As Exception
            Me.Cursor = Cursors.Default
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try

        ' dsOrder is rebuilt here from the same XML text with GetDataSet, replacing the cnvtToDs
        ' result, and this is the DataSet used for the rest of the function.
        dsOrder = GetDataSet(strQuery, "")
        ' With fewer than two tables there is no country or colour list. AlrShown is set either
        ' way, so later orders in the same report return silently.
        If dsOrder.Tables.Count < 2 Then
            If AlrShown = False Then
                MsgBox("Records required for country wise report was not found.So country wise details will not be printed!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, Me.Text)
            End If

            AlrShown = True
            Me.Cursor = Cursors.Default
            Exit Function
        End If
        strHTML = strHTML & "<H5>Country Wise Qty.</H5>"
        If ChkBuyerPrice.Checked = True Then
            strHTML = strHTML & "<H5>Actual Assortment</H5>"
            strHTML = strHTML & "<TABLE border=1 cellspacing = 0 height =5 width=700>"
            strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray><td><Font size=2>Country/Dest</font></td>"
            ' VB array bounds are inclusive, so this gives Rows.Count + 1 zeroed slots. Every
            ' country index k used below therefore fits.
            Dim SubTtl(dsOrder.Tables(0).Rows.Count) As Integer
            For j = 0 To dsOrder.Tables(0).Rows.Count - 1         ' For Country Wise
                strHTML = strHTML & "<td align = center><Font size=2>" & dsOrder.Tables(0).Rows(j).Item("country") & "/" & dsOrder.Tables(0).Rows(j).Item("Dest") & "</font></td>"
            Next
            strHTML = strHTML & "<td align = center><Font size=2><strong>Total</strong></font></td>"
            strHTML = strHTML & "</tr>"
            ' One HTML row per colour, whose quantities come from table j + 2. The code therefore
            ' needs one such table per row of table 1, in the same order.
            For j = 0 To dsOrder.Tables(1).Rows.Count - 1         ' For Color Wise
                Dim rowTotal As Integer = 0
                strHTML = strHTML & " <TR bordercolordark=White  bordercolorlight=Gray><td ><Font size=2>" & dsOrder.Tables(1).Rows(j).Item("color") & "</font></td>"
                Dim t As Integer = 0
                ' This is a merge walk: t advances only on a Conslno match, so each colour's rows
                ' must follow table 0's country order. With countries 1, 2, 3 and colour rows for
                ' 1 and 3 (Qty 10 and 20), the cells read 10, 0, 20 and the row total is 30.
                For k = 0 To dsOrder.Tables(0).Rows.Count - 1       'Color WisE For Country Wise
                    If t < dsOrder.Tables(j + 2).Rows.Count Then
                        If dsOrder.Tables(0).Rows(k).Item("Conslno") = dsOrder.Tables(j + 2).Rows(t).Item("Conslno") Then
                            strHTML = strHTML & "<td align = center><Font size=2>" & dsOrder.Tables(j + 2).Rows(t).Item("Qty") & "</font></td>"
                            ' SubTtl collects each country column's total across colours, while
                            ' rowTotal collects this colour's total across countries.
                            SubTtl(k) = SubTtl(k) + Val(dsOrder.Tables(j + 2).Rows(t).Item("Qty"))
                            rowTotal = rowTotal + Val(dsOrder.Tables(j + 2).Rows(t).Item("Qty"))
                            t = t + 1
                        Else
                            strHTML = strHTML & "<td align = center><Font size=2>0&nbsp;</font></td>"
                        End If
                    Else
                        strHTML = strHTML & "<td align = center><Font size=2>0&nbsp;</font></td>"
                    End If
                Next
                strHTML = strHTML & "<td align = center><Font size=2><strong>" & rowTotal.ToString & "</strong></font></td>"
                strHTML = strHTML & "</tr>"
            Next
            ' The closing row prints each column total, and ActTotal sums them into the grand
            ' total. The earlier example gives 10, 0, 20 and then 30.
            strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray><td align = center><Font size=2><strong>Total</stong></font></td>"
            For k = 0 To dsOrder.Tables(0).Rows.Count - 1       'Color WisE For Country Wise
                strHTML = strHTML & "<td align = center><Font size=2><strong>" & SubTtl(k).ToString & "</strong></font></td>"
                ActTotal = ActTotal + SubTtl(k)
            Next
            strHTML = strHTML & "<td align = center><Font size=2><strong>" & ActTotal.ToString & "</strong></font></td></tr>"
            strHTML = strHTML & "</Table><P></P>"
        End If
        ' ActTotal is reset so the Allowance grand total does not include the Actual one. SubTtl
        ' needs no reset because each block declares its own array.
        ActTotal = 0
        If ChkFactoryPrice.Checked = True Then
            strHTML = strHTML & "<H5>With Allowance Assortment</H5>"

            strHTML = strHTML & "<TABLE border=1 cellspacing = 0 height =5 width=700>"
            strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray><td><Font size=2>Country/Dest</font></td>"
            Dim SubTtl(dsOrder.Tables(0).Rows.Count) As Integer
            For j = 0 To dsOrder.Tables(0).Rows.Count - 1         ' For Country Wise
                strHTML = strHTML & "<td align = center><Font size=2>" & dsOrder.Tables(0).Rows(j).Item("country") & "/" & dsOrder.Tables(0).Rows(j).Item("Dest") & "</font></td>"
            Next
            strHTML = strHTML & "<td align = center><Font size=2><strong>Total</strong></font></td>"
            strHTML = strHTML & "<td align = center><Font size=2><strong>Allow</strong></font></td>"
            strHTML = strHTML & "</tr>"
            For j = 0 To dsOrder.Tables(1).Rows.Count - 1         ' For Color Wise
                Dim rowTotal As Integer = 0
                strHTML = strHTML & " <TR bordercolordark=White  bordercolorlight=Gray><td ><Font size=2>" & dsOrder.Tables(1).Rows(j).Item("color") & "</font></td>"
                Dim t As Integer = 0
                For k = 0 To dsOrder.Tables(0).Rows.Count - 1       'Color WisE For Country Wise
                    If t < dsOrder.Tables(j + 2).Rows.Count Then
                        If dsOrder.Tables(0).Rows(k).Item("Conslno") = dsOrder.Tables(j + 2).Rows(t).Item("Conslno") Then
                            ' Same merge walk as the Actual block, but it reads AssQty instead of
                            ' Qty for cells, column totals and row totals.
                            strHTML = strHTML & "<td align = center><Font size=2>" & dsOrder.Tables(j + 2).Rows(t).Item("AssQty") & "</font></td>"
                            SubTtl(k) = SubTtl(k) + Val(dsOrder.Tables(j + 2).Rows(t).Item("AssQty"))
                            rowTotal = rowTotal + Val(dsOrder.Tables(j + 2).Rows(t).Item("AssQty"))
                            t = t + 1
                        Else
                            strHTML = strHTML & "<td align = center><Font size=2>0&nbsp;</font></td>"
                        End If
                    Else
                        strHTML = strHTML & "<td align = center><Font size=2>0&nbsp;</font></td>"
                    End If
                Next
                strHTML = strHTML & "<td align = center><Font size=2><strong>" & rowTotal.ToString & "</strong></font></td>"
                ' Allow is read from the colour table's first row. Each colour table must hold at
                ' least one row, and only that first row's allowance is shown for the colour.
                strHTML = strHTML & "<td align = center><Font size=2><strong>" & dsOrder.Tables(j + 2).Rows(0).Item("Allow").ToString & "</strong></font></td>"
                strHTML = strHTML & "</tr>"
            Next
            strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray><td align = center><Font size=2><strong>Total</stong></font></td>"
            For k = 0 To dsOrder.Tables(0).Rows.Count - 1       'Color WisE For Country Wise
                strHTML = strHTML & "<td align = center><Font size=2><strong>" & SubTtl(k).ToString & "</strong></font></td>"
                ActTotal = ActTotal + SubTtl(k)
            Next
            strHTML = strHTML & "<td align = center><Font size=2><strong>" & ActTotal.ToString & "</strong></font></td>"
            ' The Allow column has no total, so the closing row leaves that cell blank.
            strHTML = strHTML & "<td align = center><Font size=2><strong>&nbsp;</strong></font></td></tr>"
            strHTML = strHTML & "</Table><P></P>"
        End If

        ' Both blocks are appended into one fragment, and the caller adds it after the order's
        ' colour assortment tables.
        CountryOrderNew = strHTML

    End Function

End Class
