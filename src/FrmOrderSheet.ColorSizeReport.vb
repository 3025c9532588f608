Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form
#Region "Memeber Variables"
#End Region

    Public Sub Win_BuyerOrderColorandSizeWisePrint(ByVal strCond As String, ByVal TOTALQTY As Long)

        ' This form-level flag is cleared at the start of every print.
        AlrShown = False
        ' The print stops only when both boxes are unchecked; with either one checked it
        ' continues.
        If ChkBuyerPrice.Checked = False Then
            If ChkFactoryPrice.Checked = False Then
                MsgBox("Either Actual or Allowance assortment must be checked", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If
        Dim strXmlOrder As String
        Dim DsOrders As New DataSet
        Dim HTML As String
        Dim DS As New DataSet
        Dim ds1 As System.IO.FileInfo
        Dim fs As System.IO.FileStream
        Dim strImage As String
        Dim j As Integer
        Dim strBodyHeader As String
        Dim i As Integer
        Dim frm1 As frmReports
        Dim strTable As String
        Dim strHTMLBody As String
        Dim objStreamwriter As System.IO.StreamWriter

        Dim Wsr As New WovenServ.WovenService
        Dim lngMaxCnt As Long
        Dim strsql As String

        strImage = ""

        '*****************Main Order**********************
        strsql = "SELECT Distinct (O.OrderId) as OrderId,O.Qty as Qty,O.OrderNo as OrderNo," & _
        "Company as Company, Buyer as Buyer, C.ShCode as CompShCode," & _
        "B.ShCode as BuyShCode, " & _
        " convert(Varchar(10),H.Ipono) + '-' +  Convert(Varchar(10),H.IpoDt,103) As Ipo," & _
        "H.Term1 + '/' + H.Term2 As Terms, " & _
        " Case When OrderType  = 'B' then 'Bulk' else  'Sample' End as OrderType, " & _
        " Convert(Varchar(20),Style) + '/' + Convert(Varchar(20),ArtNo)  as StyleArt, " & _
        "convert(Varchar(10),OrderDt,103) as OrderDt,Convert(Varchar(10),ShipDt,103) as ShipDt, " & _
        "G.Garment,Co.Country,S.Season,H.Label " & _
         " from tblCompanyMst C , tblBuyerMst B, tblOrderHdr H,tblOrderDtl O,tblGarmentMst G,tblcountryMst Co,tblSeasonMst S" & _
        " Where S.SeasonId  = O.SeasonId and O.CountryId  = Co.countryId and O.GarmentId  = G.GarmentId and " & _
        " c.companyid = H.companyid And B.Buyerid = H.Buyerid and O.Ipono  = H.Ipono " & Trim(strCond)

        ' Same order query as Win_BuyerWiseReport, with strCond appended after the join
        ' conditions.
        strXmlOrder = Wsr.ExecuteQuery(strsql).OuterXml
        DsOrders = GetDataSet(strXmlOrder, "")

        ' txtIpono.Tag holds the order id that IPOList stored. Afterwards the code checks only
        ' whether TempPhoto.jpeg exists in the temp folder. When it is missing, strImage stays
        ' empty and the image cell is blank.
        RetriveImage(Val(txtIpono.Tag))

        ds1 = New System.IO.FileInfo(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
        If ds1.Exists Then
            ' The image is placed with absolute pixel coordinates and a local file path as its
            ' source, so its position does not follow the table layout.
            strImage = strImage & "<IMG style=""Z-INDEX: 106; LEFT: 520px; POSITION: absolute; TOP: 80px"" height=150   isMap src = """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg") & """ width=175>"
        End If

        ' The header block reads only the first order row. Its third column carries an "Image"
        ' caption and a nine-row cell that hosts strImage.
        If DsOrders.Tables.Count > 0 Then
            With DsOrders.Tables(0).Rows(0)
                HTML = HTML & "<Html><Body>"
                HTML = HTML & "<center><Font Face='Courier New' size=4 ><u><b>Buyer Order Report</b></u></font></center><BR>"

                HTML = HTML & "<Table width=700 bordercolordark = white bordercolorlight = gray  border=1 CellSpacing  = 0 >"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD Width=150><Font size=2>Company</TD>" & _
                "<TD Width=330><Font size=2>&nbsp;" & Trim(CStr(.Item("Company"))) & "</font></TD><TD align = center ColsPan=2> Image </TD></TR>"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Company ShortCode</font></TD>" & _
                "<TD><Font size=2>&nbsp;" & Trim(CStr(.Item("CompShCode"))) & "</font></TD><TD Rowspan=9 >" & strImage & "</TD></TR>"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Buyer</font></TD>" & _
                "<TD><Font size=2>&nbsp;" & Trim(CStr(.Item("Buyer"))) & "</font></TD><TD>  </TD></TR>"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Buyer ShortCode</font></TD>" & _
                "<TD><Font size=2>&nbsp;" & Trim(CStr(.Item("BuyShCode"))) & "</font></TD><TD>  </TD></TR>"

                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>IPO No/Date</font></TD>" & _
                 "<TD><Font size=2>&nbsp;" & Trim(CStr(.Item("ipo"))) & "</font></TD><TD>  </TD></TR>"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Total Quantity</font></TD>" & _
                    "<TD><Font size=2>&nbsp;" & CStr(Val(TOTALQTY)) & "</font></TD><TD>  </TD></TR>"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Payment Terms</font></TD>" & _
                "<TD><Font size=2>&nbsp;" & Trim(CStr(.Item("Terms"))) & "</font></TD><TD>  </TD></TR>"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Order Type</font></TD>" & _
                "<TD><Font size=2>&nbsp;" & Trim(CStr(.Item("OrderType"))) & "</font></TD><TD>  </TD></TR>"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Label</font></TD>" & _
                "<TD><Font size=2>&nbsp;" & Trim(CStr(.Item("Label"))) & "</font></TD><TD>  </TD></TR>"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>&nbsp;</font></TD>" & _
                "<TD><Font size=2>&nbsp;</font></TD><TD>  </TD></TR>"
                HTML = HTML & "</Table>"

            End With

            ' Unlike Win_BuyerWiseReport, each order gets its own small table, followed by that
            ' order's assortment and country sections.
            For j = 0 To DsOrders.Tables(0).Rows.Count - 1
                HTML = HTML & "<BR><Table bordercolordark = white bordercolorlight = gray width=700 border=1 CellSpacing  = 0 >"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                HTML = HTML & "<TD><Font size=2>Order</TD>"
                HTML = HTML & "<TD><Font size=2>Style/ArtNo</font></TD>"
                HTML = HTML & "<TD><Font size=2>OrderDt</font></TD>"
                HTML = HTML & "<TD><Font size=2>Qty</font></TD>"
                HTML = HTML & "<TD><Font size=2>ShipDt</font></TD>"
                HTML = HTML & "<TD><Font size=2>Garment</font></TD>"
                HTML = HTML & "<TD><Font size=2>Country</font></TD>"
                HTML = HTML & "<TD><Font size=2>Season</font></TD>"
                HTML = HTML & "</TR>"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                HTML = HTML & "<TD><Font size=2>" & Trim(CStr(DsOrders.Tables(0).Rows(j)("OrderNo"))) & "</TD>"
                HTML = HTML & "<TD><Font size=2>" & Trim(CStr(DsOrders.Tables(0).Rows(j)("StyleArt"))) & "</font></TD>"
                HTML = HTML & "<TD><Font size=2>" & Trim(CStr(DsOrders.Tables(0).Rows(j)("OrderDt"))) & "</font></TD>"
                HTML = HTML & "<TD><Font size=2>" & Trim(CStr(DsOrders.Tables(0).Rows(j)("Qty"))) & "</font></TD>"
                HTML = HTML & "<TD><Font size=2>" & Trim(CStr(DsOrders.Tables(0).Rows(j)("ShipDt"))) & "</font></TD>"
                HTML = HTML & "<TD><Font size=2>" & Trim(CStr(DsOrders.Tables(0).Rows(j)("Garment"))) & "</font></TD>"
                HTML = HTML & "<TD><Font size=2>" & Trim(CStr(DsOrders.Tables(0).Rows(j)("Country"))) & "</font></TD>"
                HTML = HTML & "<TD><Font size=2>" & Trim(CStr(DsOrders.Tables(0).Rows(j)("Season"))) & "</font></TD>"
                HTML = HTML & "</TR>"
                HTML = HTML & "</Table><P></P>"

                strsql = ""

                DS = New DataSet
                ' The service object is replaced on each pass; the last instance is the one that
                ' runs the packing query below.
                Wsr = New WovenServ.WovenService
                ' A failure while building one order's assortment shows a message, keeps the HTML
                ' built so far, and carries on. When both boxes are checked, the buyer-price
                ' section (False) comes first and the factory-price section (True) second.
                Try
                    If ChkBuyerPrice.Checked = True Then
                        strTable = AssortDet(CLng(Val(DsOrders.Tables(0).Rows(j)("OrderId"))), False)
                        HTML = HTML & strTable
                    End If

                    If ChkFactoryPrice.Checked = True Then
                        strTable = AssortDet(CLng(Val(DsOrders.Tables(0).Rows(j)("OrderId"))), True)
                        HTML = HTML & strTable
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                End Try

                ' The country sheets follow the same two passes and the same per-order error
                ' handling as the assortment.
                If ChkCtryWise.Checked = True Then
                    Try
                        If ChkBuyerPrice.Checked = True Then
                            strHTMLBody = CountryORderSheet(CLng(Val(DsOrders.Tables(0).Rows(j)("OrderID"))), False)
                            HTML = HTML & strHTMLBody
                        End If
                        If ChkFactoryPrice.Checked = True Then
                            strHTMLBody = CountryORderSheet(CLng(Val(DsOrders.Tables(0).Rows(j)("OrderID"))), True)
                            HTML = HTML & strHTMLBody
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                    End Try
                End If
            Next
        End If


        ' DsOrders is reused for the packing rows, so this block must stay after the order loop,
        ' which still needs the order data.
        If chkPckInst.Checked = True Then
            strsql = " Select Ins from tblOrderPckDtl where IPONO = " & CStr(Val(Trim(txtIpono.Text))) & " Order by SlNo "
            strXmlOrder = Wsr.ExecuteQuery(strsql).OuterXml
            DsOrders = GetDataSet(strXmlOrder, "")
            ' Serials are positions plus one in the SlNo order, as in the other report.
            If DsOrders.Tables.Count > 0 Then
                HTML = HTML & "<BR><Font Face=Verdana size=2 ><u><b>Packing Instructions</b></u></font><br>"
                HTML = HTML & "<BR><Table width=700 bordercolordark = white bordercolorlight = gray border=1 CellSpacing  = 0 >"
                HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                HTML = HTML & "<TD><font face = verdana size = 2 align = center width = 4%>SlNo</font></td>"
                HTML = HTML & "<TD><font face = verdana align = center size = 2>Instructions</font></td>"
                HTML = HTML & "</TR>"
                For i = 0 To DsOrders.Tables(0).Rows.Count - 1
                    HTML = HTML & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    HTML = HTML & "<TD><font face = verdana align = center size = 2>" & (i + 1).ToString & "</font></td>"
                    HTML = HTML & "<TD><font face = verdana size = 2>" & DsOrders.Tables(0).Rows(i)("Ins") & "</Font></td>"
                    HTML = HTML & "</TR>"
                Next i
            End If
        End If

        HTML = HTML & "</Body></Html>"

        ' This is the same Report.html path as Win_BuyerWiseReport, so the two reports overwrite
        ' each other.
        fs = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", System.IO.FileMode.Create)
        objStreamwriter = New System.IO.StreamWriter(fs)
        objStreamwriter.Write(HTML)
        objStreamwriter.Close()
        fs.Close()

        frm1 = New frmReports
        frm1.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")

        frm1.Show()
        ' The cursor is reset only here; the checkbox validation exit leaves it unchanged.
        Me.Cursor = Cursors.Default

    End Sub

    '################## Function to Assortment ################

    Private Function AssortDetF2(ByVal lngOrderID As Long, ByVal Allow As Boolean, ByVal MaxCnt As Integer, ByVal DRow As DataRow, ByRef Total() As Double, ByVal DS As DataSet)

        ' AssortDetF2 returns table rows for one order without a table wrapper. Its DS tables are
        ' 0 = sizes, 1 = colour-by-size lines, and 2 = per-size totals. The layout is a header row
        ' of sizes padded to MaxCnt columns, one quantity row per colour (preceded by a ratio row
        ' for ratio assortments), and a subtotal row. Per-size sums, total pieces and total value
        ' are added into the caller's Total array, which needs indexes up to MaxCnt + 1.
        Dim Row As Integer
        Dim RowCnt As Integer
        Dim ColCnt As Integer
        Dim Allowance As Double
        Dim Rate As Double
        Dim GrandTotal As Double
        Dim strHTML As String
        Dim lngGrandTotalQty As Double
        Dim DRowSize() As DataRow
        Dim DRowInner() As DataRow
        Dim DRowT() As DataRow
        Dim TotOrdQty As Long
        Dim ClsGbl As New clsGblSearch()
        Dim strsql, strsql1, strsql2, strSizeHead As String
        Dim strsql3 As String
        Dim wtrPart As clsGblSearch.SampleType
        Dim RowTot As Integer
        Dim RatioQty As Integer
        Dim RowQty As Double

        ' The wait cursor is set here; this function restores it only when the row selection
        ' fails.
        Me.Cursor = Cursors.WaitCursor

        Try
            ' All three tables are filtered on the same order id. If a Select throws, the message
            ' is shown and the function returns Nothing without touching Total.
            DRowSize = DS.Tables(0).Select(" OrderId = '" & lngOrderID & "'")
            DRowInner = DS.Tables(1).Select(" OrderId = '" & lngOrderID & "'")
            DRowT = DS.Tables(2).Select(" OrderId = '" & lngOrderID & "'")
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try

        strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD> " & _
        "<Font Face=Verdana size=1 color=Black width = 30%> Ref # </FONT> </TD> "

        strHTML = strHTML & "<TD> " & _
        "<Font Face=Verdana size=1 color=Black width = 30%> P.O.# </FONT> </TD> "

        strHTML = strHTML & " <TD> " & _
        "<Font Face=Verdana size=1 color=Black width = 30%> Color </FONT> </TD> "

        ' One header cell per size of this order, then blank cells up to MaxCnt. With MaxCnt 6 and
        ' 4 sizes, the loop from 5 to 6 adds 2 blanks, so narrower orders line up with the widest.
        For RowCnt = 0 To DRowSize.Length - 1
            strHTML = strHTML & "<TD Align=Center><Font Face=Verdana size=1 color=Black width = 8%>" & Trim(DRowSize(RowCnt)("Asize")) & "</Font></TD>"
        Next

        'Formation of Empty Columns
        For RowCnt = DRowSize.Length + 1 To MaxCnt
            strHTML = strHTML & "<td>&nbsp;</td>"
        Next

        strHTML = strHTML & "<TD><Font Face=Verdana size=1 color=Black width = 10%>Pcs</font></TD>"
        strHTML = strHTML & "<TD><Font Face=Verdana size=1 color=Black width = 10%>Value</font></TD>"
        strHTML = strHTML & "<TD><Font Face=Verdana size=1 color=Black width = 10%>Delivery Dates</font></TD>"


        Dim RatioRow As Integer

        Row = 0
        RatioRow = 0
        lngGrandTotalQty = 0
        GrandTotal = 0

        ' The colour count is the number of lines divided by the number of sizes, using integer
        ' division. For example, 12 lines and 4 sizes give 3 colour rows. With no sizes, the \
        ' operator throws DivideByZeroException. Lines are read in groups of that size, so table 1
        ' must list each colour's sizes together and in the size order of table 0.
        For RowCnt = 1 To DRowInner.Length \ DRowSize.Length

            strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & DRow("Style") & "</font></TD> "
            strHTML = strHTML & "<TD><Font Face=Verdana size=1 color=Black>" & DRow("OrderNo") & "</font></TD> "

            ' Row points at the first line of the current colour, and the colour's Rate and Allow
            ' are taken from that line.
            strHTML = strHTML & "<TD><Font Face=Verdana size=1 color=Black>" & Trim(DRowInner(Row)("Color")) & "</font></TD> "
            Rate = Val(DRowInner(Row)("Rate"))
            Allowance = Val(DRowInner(Row)("Allow"))


            ' For ratio assortments an extra row lists each size's ratio. RatioRow walks the same
            ' lines as Row, so ratios 1, 2, 2, 1 give a RatioQty of 6.
            If DRowInner(Row)("AssortType") = "R" Then
                RatioQty = 0
                For ColCnt = 1 To DRowSize.Length

                    strHTML = strHTML & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(DRowInner(RatioRow)("Ratio")) & "</font></TD>"
                    RatioQty = RatioQty + Val(DRowInner(RatioRow)("Ratio"))
                    RatioRow += 1
                Next

                'Formation of Empty Columns
                For ColCnt = DRowSize.Length + 1 To MaxCnt
                    strHTML = strHTML & "<td>&nbsp;</td>"
                Next
                strHTML = strHTML & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(RatioQty) & "</font></TD>"
                strHTML = strHTML & "<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD>"
                strHTML = strHTML & "<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD>"
                strHTML = strHTML & "<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD></TR>"

                strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>Qty</Font></TD>"
            End If

            RowTot = 0

            ' Allow chooses WOQty, otherwise OQty. Row moves forward once per size, so after this
            ' loop it points at the next colour's first line.
            For ColCnt = 1 To DRowSize.Length
                If Allow = True Then
                    strHTML = strHTML & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(DRowInner(Row)("WOQty")) & "</font></TD>"
                    RowTot = RowTot + Val(DRowInner(Row)("WOQty"))
                    Row += 1
                Else
                    strHTML = strHTML & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(DRowInner(Row)("OQty")) & "</font></TD>"
                    RowTot = RowTot + Val(DRowInner(Row)("OQty"))
                    Row += 1
                End If

            Next

            'Formation of Empty Columns
            For ColCnt = DRowSize.Length + 1 To MaxCnt
                strHTML = strHTML & "<td>&nbsp;</td>"
            Next

            strHTML = strHTML & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(RowTot) & "</font></TD>"

            ' The row value is Rate times pieces, shown to three decimals; rate 2.5 with 40 pieces
            ' shows 100.000. The same product is added to GrandTotal.
            strHTML = strHTML & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Format(Val(Rate) * Val(RowTot), "#0.000") & "</font></TD>"
            GrandTotal = GrandTotal + Val(Rate) * Val(RowTot)

            strHTML = strHTML & "<td>&nbsp;</td>"

            ' Allowance is a percentage added on top of the pieces: 200 pieces with an allowance
            ' of 5 give 210.
            If Val(Allowance) = 0 Then
                RowQty = Val(RowTot)
            Else
                RowQty = Val(RowTot) + Val(Allowance) * Val(RowTot) / 100
            End If
            lngGrandTotalQty = lngGrandTotalQty + RowQty

            ' Keeps the ratio pointer in step with Row for the next colour's block.
            RatioRow = Row
        Next


        strHTML = strHTML & "<TR bordercolordark=White  bordercolorlight=Gray><TD colspan = 2><Font Face=Verdana size=1 color=Black><B>S.Total - Assorted Qty</B></font></TD>"

        strHTML = strHTML & "<td>&nbsp;</td>"

        ' Subtotals come from table 2, RowQty when Allow is set and TotQty otherwise. Each one is
        ' added into Total at the same column position, so every order passed to this function
        ' must list its sizes in matching column order for the column totals to line up.
        For ColCnt = 0 To DRowT.Length - 1


            If Allow = True Then
                strHTML = strHTML & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(DRowT(ColCnt)("RowQty")) & "</B></Font></TD>"
                TotOrdQty = TotOrdQty + Val(DRowT(ColCnt)("RowQty"))
                Total(ColCnt) = Total(ColCnt) + Val(DRowT(ColCnt)("RowQty"))
            Else
                strHTML = strHTML & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(DRowT(ColCnt)("TotQty")) & "</B></Font></TD>"
                TotOrdQty = TotOrdQty + Val(DRowT(ColCnt)("TotQty"))
                Total(ColCnt) = Total(ColCnt) + Val(DRowT(ColCnt)("TotQty"))
            End If

        Next


        'Formation of Empty Columns
        For ColCnt = DRowT.Length + 1 To MaxCnt
            strHTML = strHTML & "<td>&nbsp;</td>"
        Next


        ' Total(MaxCnt) accumulates pieces and Total(MaxCnt + 1) accumulates value across calls,
        ' just after the per-size slots.
        strHTML = strHTML & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(TotOrdQty) & "</B></font></TD>"
        Total(MaxCnt) = Total(MaxCnt) + Val(TotOrdQty)

        ' The value subtotal is shown to two decimals, while each colour row shows three.
        strHTML = strHTML & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Format(GrandTotal, "#0.00") & "</B></font></TD>"
        Total(MaxCnt + 1) = Total(MaxCnt + 1) + Val(GrandTotal)

        ' The delivery cell shows the day and abbreviated month name from DRow's ShipDt, for
        ' example "7-Mar" in an English culture. CDate parses it under the current culture.
        strHTML = strHTML & "<TD Align=center><Font Face=Verdana size=1 color=Black>" & CDate(DRow("ShipDt")).Day.ToString & "-" & MonthName(CDate(DRow("ShipDt")).Month, True) & "</font></TD>"

        AssortDetF2 = strHTML
    End Function
End Class
