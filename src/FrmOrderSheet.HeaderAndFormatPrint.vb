Option Strict Off
Option Explicit On
Imports System.Text
Imports System.IO
Imports System.Xml


Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Builds the HTML order summary table from the first row of table 0 of OrdDs, with Format1
    ''' also listing styles, garments and prices from tables 6 and 7 of DtlDs. The result is an
    ''' empty string when OrdDs has no tables or when Frmt matches neither case. Field values are
    ''' trimmed and placed into the markup as they are.
    ''' </summary>
    Public Function OrderSheetHeader(ByVal OrdDs As DataSet, ByVal DtlDs As DataSet, ByVal TotalQty As Long, ByVal Frmt As OrderSheet) As String

        Dim strSQL As String
        Dim i As Integer
        Dim k As Integer

        Dim strFooter As String
        Dim sb As New StringBuilder()


        ' Only the table count is checked here, so an empty table 0 still throws at Rows(0) below.
        If OrdDs.Tables.Count > 0 Then

            With OrdDs.Tables(0).Rows(0)

                Select Case Frmt

                    Case OrderSheet.Format1

                        Call RetriveImage(Val(txtIpono.Tag))

                        ' The picture tag is built only if TempPhoto.jpeg exists in the temp
                        ' folder at this moment. It is placed absolutely, 500 pixels from the
                        ' left, and appended after the table closes.
                        Dim fsPhoto As New FileInfo(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))

                        If fsPhoto.Exists Then

                            strFooter = strFooter & "<IMG style=""Z-INDEX: 106; LEFT: 500px; POSITION: absolute; TOP: 100px"" height=150   isMap src = """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg") & """ width=175>"

                        End If

                        sb.Append("<Table width=450 border=1 CellSpacing  = 0 boldercolorlight = gray bordercolordark = white>")

                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD width = 150><Font size=2 face = verdana>Company</TD><TD width = 300><Font size=2 face = verdana>&nbsp;" & Trim(.Item("Company")) & "</font></TD></TR>")

                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD ><Font size=2 face = verdana>Style</font></TD><TD ><Font size=2 face = verdana>&nbsp;")
                        ' Style values from every row of DtlDs table 6 are joined with commas. The
                        ' comma is written before each value except the first, so no rows leave
                        ' the cell holding only the non-breaking space.
                        For i = 0 To DtlDs.Tables(6).Rows.Count - 1
                            If i > 0 Then sb.Append(",")
                            sb.Append(Trim(DtlDs.Tables(6).Rows(i).Item("Style")))
                        Next
                        sb.Append("</font></TD></TR>")


                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>Buyer</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Trim(.Item("Buyer")) & "</font></TD></TR>")
                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>Agent</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Trim(.Item("Agent")) & "</font></TD></TR>")
                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>IPO No/Date</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Trim(.Item("ipo")) & "</font></TD></TR>")

                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>Garment</font></TD><TD><Font size=2 face = verdana>&nbsp;")
                        ' Garment values from table 7 are joined the same way.
                        For i = 0 To DtlDs.Tables(7).Rows.Count - 1
                            If i > 0 Then sb.Append(",")
                            sb.Append(Trim(DtlDs.Tables(7).Rows(i).Item("Garment")))
                        Next
                        sb.Append("</font></TD></TR>")

                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>Payment Terms</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Trim(.Item("Terms")) & "</font></TD></TR>")
                        ' The quantity is shown with its dozen count, TotalQty divided by 12 to
                        ' two decimals: 150 pieces give "150 (12.50 Dzns)".
                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>Total Quantity</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Val(TotalQty) & " (" & Format(TotalQty / 12, "#0.00") & " Dzns)</font></TD></TR>")
                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>Order Type</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Trim(.Item("OrderType")) & "</font></TD></TR>")
                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>Confirmed Price</font></TD><TD><Font size=2 face = verdana>&nbsp;")
                        ' With exactly one style the rate is also shown per dozen, rate times 12
                        ' rounded to two places: Rate 2.5 gives "2.5 ($30.00 /Dzn)". With several
                        ' styles each is listed as "Style - Rate" with no dozen price, and with no
                        ' styles the cell is blank.
                        If DtlDs.Tables(6).Rows.Count = 1 Then

                            sb.Append(Trim(DtlDs.Tables(6).Rows(0).Item("Rate")) & " ($" & Format(Math.Round(Val(DtlDs.Tables(6).Rows(0).Item("Rate")) * 12, 2), "#0.00") & " /Dzn)")
                        Else
                            For k = 0 To DtlDs.Tables(6).Rows.Count - 1
                                If k > 0 Then sb.Append(",")
                                sb.Append(Trim(DtlDs.Tables(6).Rows(k).Item("Style")) & " - " & Trim(DtlDs.Tables(6).Rows(k).Item("Rate")))
                            Next
                        End If
                        sb.Append("</font></TD></TR>")

                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Label</font></TD><TD><Font size=2>&nbsp;" & Trim(.Item("Label")) & "</font></TD></TR>")
                        sb.Append("</Table>")
                        ' strFooter holds the picture tag only when the file was found above, and
                        ' is otherwise empty.
                        sb.Append(strFooter)


                    ' Format2 and Format3 share one 650-wide layout with two label and value pairs
                    ' per row, leaving out the style, garment, price and picture rows of Format1.
                    Case OrderSheet.Format2, OrderSheet.Format3

                        sb.Append("<Table width=650 border=1 CellSpacing  = 0 boldercolorlight = black bordercolordark = white>")
                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD width = 20%><Font size=2 face = verdana>Company</TD><TD width = 30%><Font size=2 face = verdana>&nbsp;" & Trim(.Item("Company")) & "</font></TD>")
                        sb.Append("<TD><Font size=2 face = verdana>Agent</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Trim(.Item("Agent")) & "</font></TD></tr>")
                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>Buyer</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Trim(.Item("Buyer")) & "</font></TD>")

                        sb.Append("<TD><Font size=2 face = verdana>Total Quantity</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Val(TotalQty) & " (" & Format(TotalQty / 12, "#0.00") & " Dzns)</font></TD></TR>")
                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>IPO No/Date</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Trim(.Item("ipo")) & "</font></TD>")

                        sb.Append("<TD><Font size=2 face = verdana>Order Type</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Trim(.Item("OrderType")) & "</font></TD></TR>")
                        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2 face = verdana>Payment Terms</font></TD><TD><Font size=2 face = verdana>&nbsp;" & Trim(.Item("Terms")) & "</font></TD>")
                        sb.Append("<TD><Font size=2>Label</font></TD><TD><Font size=2>&nbsp;" & Trim(.Item("Label")) & "</font></TD></TR>")
                        sb.Append("</Table><br>")


                End Select

            End With

        End If

        OrderSheetHeader = sb.ToString

    End Function

    ''' <summary>
    ''' Builds a printable HTML order sheet for the order number in txtIpono, writes it to
    ''' Report.html in the common application data folder and opens it in a frmReports window.
    ''' strCond is appended directly after the join conditions of the header query, so it must begin
    ''' with its own And.
    ''' </summary>
    Public Sub Win_BuyerOrderColorandSizeWisePrintF2(ByVal strCond As String, ByVal TOTALQTY As Long)
        Dim PrintContent As String
        Dim HtmlDataSave As String
        AlrShown = False
        Dim RS1 As DataSet
        Dim DS As New DataSet

        Dim fs As FileStream

        Dim ijk, i As Integer
        Dim k As Integer
        Dim Sqno As Integer
        DS = New DataSet
        RS1 = New DataSet

        Dim StrSql As String
        Dim DtlDs As New DataSet
        Dim oWservice As New Target.WovenServ.WovenService

        Dim prm As Target.WovenServ.SqlParameter
        Dim params() As Target.WovenServ.SqlParameter
        Dim Str, StrCmd As String
        Dim sr As StreamWriter
        Dim ColTot() As Double
        Dim xmlDoc As System.Xml.XmlDocument
        Dim XmlReturn As String
        Dim saveDoc As New Xml.XmlDocument


        DtlDs = New DataSet
        prm = New Target.WovenServ.SqlParameter
        prm.DbType = Target.WovenServ.DbType.Int64
        prm.ParameterName = "@IpoNo"
        ' Val turns blank or non-numeric text into 0, so the procedure is then called with order
        ' 0.
        prm.Value = Val(txtIpono.Text)
        ReDim params(0)
        params(0) = prm
        XmlReturn = oWservice.FillDatasetFromProcedure("SH_OrderSheetF2", params).OuterXml
        xmlDoc = New System.Xml.XmlDocument()
        xmlDoc.LoadXml(XmlReturn)
        ' The procedure result comes back as XML and is turned into a DataSet by cnvtToDs before
        ' any checks run.
        DtlDs = cnvtToDs(xmlDoc)

        ' Every check below shows the same message and stops: fewer than four tables, no rows in
        ' table 3, or fewer than two columns in any of tables 0 to 3.
        If DtlDs.Tables.Count < 4 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If Val(DtlDs.Tables(3).Rows.Count) = 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If Val(DtlDs.Tables(0).Columns.Count) < 2 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If Val(DtlDs.Tables(1).Columns.Count) < 2 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If Val(DtlDs.Tables(2).Columns.Count) < 2 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        If Val(DtlDs.Tables(3).Columns.Count) < 2 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The query returns the distinct order lines of the matching orders, with order type B
        ' shown as Bulk and any other value as Sample, and dates in day/month/year form through
        ' convert style 103.
        StrSql = "SELECT Distinct (O.OrderId) as OrderId,O.Qty as Qty,O.OrderNo as OrderNo,Company as Company, " & _
               "Buyer as Buyer, " & _
               "C.ShCode as CompShCode,B.ShCode as BuyShCode,  convert(Varchar(10),H.Ipono) + '-' + " & _
               " Convert(Varchar(10),H.IpoDt,103) As Ipo,H.Term1 + '/' + H.Term2 As Terms, " & _
               " Case When OrderType  = 'B' then 'Bulk' else  'Sample' End as OrderType, " & _
               " Convert(Varchar(20),Style) + '/' + Convert(Varchar(20),ArtNo)  as StyleArt, convert(Varchar(10),OrderDt,103) as OrderDt,Convert(Varchar(10),ShipDt,103) as ShipDt, G.Garment,Co.Country,S.Season,Style,isnull(A.AccName,'') as Agent,H.Label   " & _
               "from tblCompanyMst C , tblBuyerMst B left outer join tblGenMst A on A.AccId = B.AgentId, tblOrderHdr H,tblOrderDtl O,tblGarmentMst G,tblcountryMst Co,tblSeasonMst S  " & _
               "Where S.SeasonId  = O.SeasonId and O.CountryId  = Co.countryId and O.GarmentId  = G.GarmentId and  c.companyid = H.companyid And B.Buyerid = H.Buyerid and " & _
               "O.Ipono  = H.Ipono  " & Trim(strCond)

        StrCmd = oWservice.ExecuteQuery(StrSql).OuterXml
        RS1 = GetDataSet(StrCmd, "")

        ' A header query with no rows or fewer than two columns stops with the same message.
        If Val(RS1.Tables(0).Rows.Count) = 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If Val(RS1.Tables(0).Columns.Count) < 2 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        DS = GetDataSet(StrCmd, "")

        ' totRows is read from the second column of the first row of table 3, and ColTot gets
        ' totRows + 2 slots, indexed 0 to totRows + 1.
        Dim totRows As Integer = Val(DtlDs.Tables(3).Rows(0).Item(1))
        ReDim ColTot(totRows + 1)


        ' HtmlDataSave starts as Nothing, and concatenating onto it gives a plain string.
        HtmlDataSave = HtmlDataSave & "<Html><body>"
        HtmlDataSave = HtmlDataSave & "<center><Font Face='Courier New' size=4 ><u><b>EXPORT PURCHASE ORDER DETAILS</b></u></font></center>"
        HtmlDataSave = HtmlDataSave & "<br>"

        ' Only two pairs produce content. Tag "FORMAT1" with format index 1 gives the Format2
        ' header and the OrderSheetF2 body. Any other Tag with index 0 gives the Format3 header
        ' and the OrderSheetF3 body. Any other pair leaves PrintContent unset, so the page holds
        ' only the title.
        If Me.Tag = "FORMAT1" Then
            Select Case CmbFormat.SelectedIndex

                Case 1

                    HtmlDataSave = HtmlDataSave & OrderSheetHeader(RS1, DtlDs, TOTALQTY, OrderSheet.Format2)

                    PrintContent = OrderSheetF2(DtlDs)

            End Select
        Else

            Select Case CmbFormat.SelectedIndex

                Case 0
                    ' This branch discards the title written above and starts again with its own
                    ' title row, which carries a fixed page number of 1.
                    HtmlDataSave = ""
                    HtmlDataSave = HtmlDataSave & "<Html><body>"

                    HtmlDataSave = HtmlDataSave & "<table border=0 width=950>"

                    HtmlDataSave = HtmlDataSave & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    HtmlDataSave = HtmlDataSave & "<td align=right width=650><Font Face='Courier New' size=4 ><u><b>EXPORT PURCHASE ORDER DETAILS</b></u></font></td>"
                    HtmlDataSave = HtmlDataSave & "<td align=right><Font Face='verdana' size=2 ><b>PageNo:1</b></font></td>"
                    HtmlDataSave = HtmlDataSave & "</tr>"
                    HtmlDataSave = HtmlDataSave & "</table>"
                    HtmlDataSave = HtmlDataSave & "<br>"

                    HtmlDataSave = HtmlDataSave & OrderSheetHeader(RS1, DtlDs, TOTALQTY, OrderSheet.Format3)
                    PrintContent = OrderSheetF3(RS1, TOTALQTY)

            End Select
        End If
        HtmlDataSave = HtmlDataSave & PrintContent

        If chkPckInst.Checked = True Then
            ' Instructions are read in SlNo order for the same order number as the text box, again
            ' with Val giving 0 for non-numeric text.
            StrSql = " Select Ins from tblOrderPckDtl where IPONO = " & CLng(Val(Trim(txtIpono.Text))) & " Order by SlNo "
            StrCmd = oWservice.ExecuteQuery(StrSql).OuterXml

            RS1 = GetDataSet(StrCmd, "")
            ' Nothing is added when the query returns no table. When it returns a table with zero
            ' rows, only the heading and the column header row are written.
            If RS1.Tables.Count > 0 Then
                HtmlDataSave = HtmlDataSave & "<BR><Font Face=Verdana size=2 ><u><b>Packing Instructions</b></u></font><br>"
                HtmlDataSave = HtmlDataSave & "<BR><Table width=700 bordercolordark = white bordercolorlight = gray border=1 CellSpacing  = 0 >"

                HtmlDataSave = HtmlDataSave & "<TR bordercolordark=White  bordercolorlight=Gray>"
                HtmlDataSave = HtmlDataSave & "<TD><font face = verdana size = 2 align = center width = 4%>SlNo</font></td>"
                HtmlDataSave = HtmlDataSave & "<TD><font face = verdana align = center size = 2>Instructions</font></td>"
                HtmlDataSave = HtmlDataSave & "</TR>"
                Dim i1 As Integer
                ' Rows are numbered by position starting at 1, not by their stored SlNo.
                For i1 = 0 To RS1.Tables(0).Rows.Count - 1
                    HtmlDataSave = HtmlDataSave & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    HtmlDataSave = HtmlDataSave & "<TD><font face = verdana align = center size = 2>" & (i1 + 1).ToString & "</font></td>"
                    HtmlDataSave = HtmlDataSave & "<TD><font face = verdana size = 2>" & RS1.Tables(0).Rows(i1).Item("Ins") & "</Font></td>"
                    HtmlDataSave = HtmlDataSave & "</TR>"
                Next

            End If
        End If

        HtmlDataSave = HtmlDataSave & "</Body></Html>"

        ' FileMode.Create overwrites the report from any earlier run. Closing the writer flushes
        ' the text before the viewer opens the same path.
        fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
        Dim sw As New StreamWriter(fs)
        sw.Write(HtmlDataSave)
        sw.Close()
        fs.Close()
        Dim ReportView As New frmReports()
        ReportView.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        ReportView.Show()

        ' The early returns above leave the cursor as it was, because they skip this reset.
        Me.Cursor = System.Windows.Forms.Cursors.Default


    End Sub

End Class
