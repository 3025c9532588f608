' Builds an HTML report of a buyer order's amendment history and shows it in a report window. The
' method calls SH_BuyerOrdAmend on the WovenService and turns the XML result into a DataSet with
' three tables: current order rows that also carry the header fields (table 0), amendment rows in
' which each run of equal AmendNo values forms one group (table 1), and country-wise quantities
' (table 2). It renders a header block, one table per amendment group, and then the current rows,
' colouring red the cells that differ from the previous snapshot. Country-wise and
' packing-instruction sections follow only when their check boxes are ticked. The page is saved as
' Report.html under the common application data folder and opened in a new frmReports window, and
' every value read from the returned tables passes through HtmlText before it enters the markup.
Imports System.IO
Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form


#Region " Buyer Order Amend Report "

    ''' <summary>
    ''' strCond goes unchanged to the service call, and TOTALQTY is only printed in the header. The
    ''' method leaves with a message box, before it writes any file, when the result has fewer than
    ''' three tables.
    ''' </summary>
    Public Sub Win_BuyerWiseAmendReport(ByVal strCond As String, ByVal TOTALQTY As Long)
        Dim ds As DataSet
        Dim ds1 As New DataSet
        Dim OBJDCON As New Target.WovenServ.WovenService
        Dim xmlstring, sqlstring, Strdisp As String
        Dim i, amndno, j As Integer
        Dim headerhtml As String
        ds = New DataSet
        ' The service returns an XML node, and its OuterXml is converted to a DataSet by
        ' GetDataSet.
        xmlstring = OBJDCON.SH_BuyerOrdAmend(strCond).OuterXml
        ds1 = GetDataSet(xmlstring, "")
        Dim i1, k As Integer

        Dim drmain As DataRow
        Dim strprv() As String
        Dim chng1 As Boolean()

        ' All three tables are indexed later, and Tables(2) is read by the country-wise section,
        ' so any result with fewer than three tables ends the report here.
        If ds1.Tables.Count < 3 Then
            MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dim fs As FileStream
        If ds1.Tables.Count > 0 Then
            ' The first row of table 0 supplies every header field, so table 0 needs at least one
            ' row or Rows(0) throws.
            drmain = ds1.Tables(0).Rows(0)
            Strdisp = Strdisp & "<Html><Body>"
            Strdisp = Strdisp & "<center><Font Face='Courier New' size=4 ><u><b>Buyer Order Report</b></u></font></center><BR>"
            Strdisp = Strdisp & "<Table width=700 border=1 CellSpacing  = 0 >"
            Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Company</TD><TD><Font size=2>&nbsp;" & HtmlText(Trim(drmain.Item("Company"))) & "</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Company ShortCode</font></TD><TD><Font size=2>&nbsp;" & HtmlText(Trim(drmain.Item("CompShCode"))) & "</font></TD></TR>"
            Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Buyer</font></TD><TD><Font size=2>&nbsp;" & HtmlText(Trim(drmain.Item("Buyer"))) & "</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Buyer ShortCode</font></TD><TD><Font size=2>&nbsp;" & HtmlText(Trim(drmain.Item("BuyShCode"))) & "</font></TD></TR>"
            Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>IPO No/Date</font></TD><TD><Font size=2>&nbsp;" & HtmlText(Trim(drmain.Item("ipo"))) & "</font></TD>"
            ' Val turns the passed Long into a number for display, so no encoding is needed here.
            Strdisp = Strdisp & "<TD><Font size=2>Total Quantity</font></TD><TD><Font size=2>&nbsp;" & Val(TOTALQTY) & "</font></TD></TR>"
            Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Payment Terms</font></TD><TD><Font size=2>&nbsp;" & HtmlText(Trim(drmain.Item("Terms"))) & "</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Order Type</font></TD><TD><Font size=2>&nbsp;" & HtmlText(Trim(drmain.Item("OrderType"))) & "</font></TD></TR>"
            Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Label</font></TD><TD><Font size=2>&nbsp;" & HtmlText(Trim(drmain.Item("Label"))) & "</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>&nbsp;</font></TD><TD><Font size=2>&nbsp;</font></TD></TR>"
            Strdisp = Strdisp & "</Table>"

            drmain = Nothing

            ' strprv holds one snapshot of nine column values, and chng1 holds one changed flag
            ' per column, in this order: order no, style/art, order date, quantity, rate, ship
            ' date, garment, country and destination. ReDim resets them to Nothing and False, so
            ' the first amendment group never shows red.
            ReDim strprv(8)
            ReDim chng1(8)


            For i1 = 0 To ds1.Tables(1).Rows.Count - 1
                ' A new group starts when the numeric AmendNo differs from the last one seen. The
                ' "Or i1 = 0" test makes the first row open a group even when its AmendNo is 0,
                ' which is amndno's starting value.
                If amndno <> Val(ds1.Tables(1).Rows(i1).Item("AmendNo")) Or i1 = 0 Then
                    If i1 > 0 Then

                        ' This closes the previous group's detail table before the next group's
                        ' header is written.
                        headerhtml = headerhtml & "</table>"


                    End If


                    ' The group key is stored as a number, so AmendNo values "2" and "02" count as
                    ' the same group.
                    amndno = Val(ds1.Tables(1).Rows(i1).Item("AmendNo"))
                    headerhtml = headerhtml & "<BR><Table width=700 border=0 CellSpacing  = 0 >"
                    headerhtml = headerhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    headerhtml = headerhtml & "<TD><Font size=2><B>Amendment No:</B></TD>"
                    headerhtml = headerhtml & "<TD align=left><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("AmendNo"))) & "&nbsp;&nbsp;</TD>"
                    headerhtml = headerhtml & "<TD><Font size=2><B> Date : </B></TD>"
                    headerhtml = headerhtml & "<TD align=left><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("AmndDt"))) & "&nbsp;&nbsp;</TD>"
                    headerhtml = headerhtml & "<TD><Font size=2><B> By :  </B></TD>"
                    headerhtml = headerhtml & "<TD align=left><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("AmendBy"))) & "&nbsp;&nbsp;</TD>"
                    headerhtml = headerhtml & "<TD><Font size=2><B>Reason : </B></TD>"
                    headerhtml = headerhtml & "<TD align=left><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("AmendReason"))) & "&nbsp;&nbsp;</TD>"
                    headerhtml = headerhtml & "</TR></TABLE>"

                    headerhtml = headerhtml & "<BR><Table width=700 border=1 CellSpacing  = 0 ><TR bordercolordark=White  bordercolorlight=Gray>"
                    headerhtml = headerhtml & "<TD><Font size=2>Order</TD>"
                    headerhtml = headerhtml & "<TD><Font size=2>Style/ArtNo</TD>"
                    headerhtml = headerhtml & "<TD><Font size=2>OrderDt</TD>"
                    headerhtml = headerhtml & "<TD><Font size=2>Qty</TD>"
                    headerhtml = headerhtml & "<TD><Font size=2>Rate</TD>"
                    headerhtml = headerhtml & "<TD><Font size=2>ShipDt</TD>"
                    headerhtml = headerhtml & "<TD><Font size=2>Garment</TD>"
                    headerhtml = headerhtml & "<TD><Font size=2>Country</TD>"
                    headerhtml = headerhtml & "<TD><Font size=2>Destination</TD>"

                    headerhtml = headerhtml & "</TR>"

                    ' The flags are recomputed only when a group starts, by comparing its first
                    ' row with the previous group's first row, and they then hold for every row of
                    ' the group. For example, if group 1 starts with rate 10 and group 2 starts
                    ' with rate 12, chng1(4) becomes True and the Rate cell is red on all rows of
                    ' group 2.
                    If i1 > 0 Then

                        If strprv(0) <> Trim(ds1.Tables(1).Rows(i1).Item("OrderNo")) Then
                            chng1(0) = True
                        Else
                            chng1(0) = False
                        End If

                        If strprv(1) <> Trim(ds1.Tables(1).Rows(i1).Item("StyleArt")) Then
                            chng1(1) = True
                        Else
                            chng1(1) = False
                        End If

                        If strprv(2) <> Trim(ds1.Tables(1).Rows(i1).Item("OrdDt")) Then
                            chng1(2) = True
                        Else
                            chng1(2) = False
                        End If

                        If strprv(3) <> Trim(ds1.Tables(1).Rows(i1).Item("TotalQty")) Then
                            chng1(3) = True
                        Else
                            chng1(3) = False
                        End If

                        ' Rate is compared and stored through ToString rather than Trim, the same
                        ' way as at the snapshot update below, so both sides of the comparison
                        ' have the same form.
                        If strprv(4) <> ds1.Tables(1).Rows(i1).Item("Rate").ToString Then
                            chng1(4) = True
                        Else
                            chng1(4) = False
                        End If


                        If strprv(5) <> Trim(ds1.Tables(1).Rows(i1).Item("ShDt")) Then
                            chng1(5) = True
                        Else
                            chng1(5) = False
                        End If

                        If strprv(6) <> Trim(ds1.Tables(1).Rows(i1).Item("Garment")) Then
                            chng1(6) = True
                        Else
                            chng1(6) = False
                        End If

                        If strprv(7) <> Trim(ds1.Tables(1).Rows(i1).Item("Country")) Then
                            chng1(7) = True
                        Else
                            chng1(7) = False
                        End If

                        If strprv(8) <> Trim(ds1.Tables(1).Rows(i1).Item("Dest")) Then
                            chng1(8) = True
                        Else
                            chng1(8) = False
                        End If

                    End If


                    ' The snapshot is refreshed only at a group start, so it always holds the
                    ' first row of the current group. After the loop it holds the first row of the
                    ' last group, which the current table compares against.
                    strprv(0) = Trim(ds1.Tables(1).Rows(i1).Item("OrderNo"))
                    strprv(1) = Trim(ds1.Tables(1).Rows(i1).Item("StyleArt"))
                    strprv(2) = Trim(ds1.Tables(1).Rows(i1).Item("OrdDt"))
                    strprv(3) = Trim(ds1.Tables(1).Rows(i1).Item("TotalQty"))
                    strprv(4) = ds1.Tables(1).Rows(i1).Item("Rate").ToString
                    strprv(5) = Trim(ds1.Tables(1).Rows(i1).Item("ShDt"))
                    strprv(6) = Trim(ds1.Tables(1).Rows(i1).Item("Garment"))
                    strprv(7) = Trim(ds1.Tables(1).Rows(i1).Item("Country"))
                    strprv(8) = Trim(ds1.Tables(1).Rows(i1).Item("Dest"))

                End If

                ' Every amendment row, whether or not it starts a group, is emitted with the flags
                ' of its group.
                headerhtml = headerhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"

                If chng1(0) = True Then
                    headerhtml = headerhtml & "<TD style=""COLOR: red"" ><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("OrderNo"))) & "</TD>"
                Else
                    headerhtml = headerhtml & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("OrderNo"))) & "</TD>"
                End If

                If chng1(1) = True Then
                    headerhtml = headerhtml & "<TD style=""COLOR: red"" ><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("StyleArt"))) & "</font></TD>"
                Else
                    headerhtml = headerhtml & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("StyleArt"))) & "</font></TD>"
                End If

                If chng1(2) = True Then
                    headerhtml = headerhtml & "<TD style=""COLOR: red"" ><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("OrdDt"))) & "</font></TD>"
                Else
                    headerhtml = headerhtml & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("OrdDt"))) & "</font></TD>"
                End If

                If chng1(3) = True Then
                    headerhtml = headerhtml & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("TotalQty"))) & "</font></TD>"
                Else
                    headerhtml = headerhtml & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("TotalQty"))) & "</font></TD>"
                End If


                If chng1(4) = True Then
                    headerhtml = headerhtml & "<TD style=""COLOR: red"" ><Font size=2>" & HtmlText(ds1.Tables(1).Rows(i1).Item("Rate").ToString) & "</font></TD>"
                Else
                    headerhtml = headerhtml & "<TD><Font size=2>" & HtmlText(ds1.Tables(1).Rows(i1).Item("Rate").ToString) & "</font></TD>"
                End If

                If chng1(5) = True Then
                    headerhtml = headerhtml & "<TD style=""COLOR: red"" ><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("ShDt"))) & "</font></TD>"
                Else
                    headerhtml = headerhtml & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("ShDt"))) & "</font></TD>"
                End If

                If chng1(6) = True Then
                    headerhtml = headerhtml & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("Garment"))) & "</font></TD>"
                Else
                    headerhtml = headerhtml & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("Garment"))) & "</font></TD>"
                End If

                If chng1(7) = True Then
                    headerhtml = headerhtml & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("Country"))) & "</font></TD>"
                Else
                    headerhtml = headerhtml & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("Country"))) & "</font></TD>"
                End If

                If chng1(8) = True Then
                    headerhtml = headerhtml & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("Dest"))) & "</font></TD>"
                Else
                    headerhtml = headerhtml & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(1).Rows(i1).Item("Dest"))) & "</font></TD>"
                End If

                headerhtml = headerhtml & "</TR>"

            Next

            ' This closes the last group's table. When table 1 has no rows, headerhtml is still
            ' Nothing, Trim returns an empty string, and no stray closing tag is added.
            If Trim(headerhtml).Length > 0 Then
                headerhtml = headerhtml & "</table>"
            End If

            ' The "Current" caption separates the amendment history from the current order rows
            ' that follow.
            headerhtml = headerhtml & "<BR><Table width=200 border=0 CellSpacing  = 0 ><TR bordercolordark=White  bordercolorlight=Gray><TD><B>Current</B></TD></TR></TABLE>"

            Strdisp = Strdisp & headerhtml

            Strdisp = Strdisp & "<BR><Table width=700 border=1 CellSpacing  = 0 >"
            Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray>"
            Strdisp = Strdisp & "<TD><Font size=2>Order</TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Style/ArtNo</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>OrderDt</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Qty</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Rate</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>ShipDt</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Garment</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Country</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Destination</font></TD>"
            Strdisp = Strdisp & "</TR>"

            ' Each current row is compared directly with the snapshot, that is, with the first row
            ' of the last amendment group. If table 1 was empty, the snapshot entries are Nothing,
            ' which VB compares as empty text, so every non-empty current value is shown in red.
            For i = 0 To ds1.Tables(0).Rows.Count - 1

                Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray>"

                If strprv(0) <> Trim(ds1.Tables(0).Rows(i).Item("OrderNo")) Then
                    Strdisp = Strdisp & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("OrderNo"))) & "</TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("OrderNo"))) & "</TD>"
                End If

                If strprv(1) <> Trim(ds1.Tables(0).Rows(i).Item("StyleArt")) Then
                    Strdisp = Strdisp & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("StyleArt"))) & "</font></TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("StyleArt"))) & "</font></TD>"
                End If

                ' Table 0 names these columns OrderDt, Qty and ShipDt, while table 1 used OrdDt,
                ' TotalQty and ShDt. The snapshot slots are matched by position, not by column
                ' name.
                If strprv(2) <> Trim(ds1.Tables(0).Rows(i).Item("OrderDt")) Then
                    Strdisp = Strdisp & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("OrderDt"))) & "</font></TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("OrderDt"))) & "</font></TD>"
                End If

                If strprv(3) <> Trim(ds1.Tables(0).Rows(i).Item("Qty")) Then
                    Strdisp = Strdisp & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("Qty"))) & "</font></TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("Qty"))) & "</font></TD>"
                End If

                ' Here Rate is trimmed, while the snapshot took table 1's Rate through ToString,
                ' so the two values are compared as text.
                If strprv(4) <> Trim(ds1.Tables(0).Rows(i).Item("Rate")) Then
                    Strdisp = Strdisp & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("Rate"))) & "</font></TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("Rate"))) & "</font></TD>"
                End If

                If strprv(5) <> Trim(ds1.Tables(0).Rows(i).Item("ShipDt")) Then
                    Strdisp = Strdisp & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("ShipDt"))) & "</font></TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("ShipDt"))) & "</font></TD>"
                End If

                If strprv(6) <> Trim(ds1.Tables(0).Rows(i).Item("Garment")) Then
                    Strdisp = Strdisp & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("Garment"))) & "</font></TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("Garment"))) & "</font></TD>"
                End If


                If strprv(7) <> Trim(ds1.Tables(0).Rows(i).Item("Country")) Then
                    Strdisp = Strdisp & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("Country"))) & "</font></TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("Country"))) & "</font></TD>"
                End If

                If strprv(8) <> Trim(ds1.Tables(0).Rows(i).Item("Dest")) Then
                    Strdisp = Strdisp & "<TD style=""COLOR: red""><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("Dest"))) & "</font></TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(Trim(ds1.Tables(0).Rows(i).Item("Dest"))) & "</font></TD>"
                End If

                Strdisp = Strdisp & "</TR>"

            Next
            Strdisp = Strdisp & "</Table>"


        End If

        ' The country-wise section reads table 2, which the guard above made sure exists. Its
        ' first row is written outside the loop, so the table needs at least one row.
        If ChkCtryWise.Checked = True Then
            Dim dt As DataTable
            dt = ds1.Tables(2)
            Strdisp = Strdisp & "<BR><Table width=700 border=1 CellSpacing  = 0 >"
            Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>IpoNo</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>OrderNo</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Style</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Country</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>Destination</font></TD>"
            Strdisp = Strdisp & "<TD align = center><Font size=2>Qty</font></TD></TR>"
            Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>" & HtmlText(dt.Rows(0).Item("Ipono")) & "</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(dt.Rows(0).Item("OrderNo")) & "</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(dt.Rows(0).Item("Style")) & "</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(dt.Rows(0).Item("Country")) & "</font></TD>"
            Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(dt.Rows(0).Item("Dest")) & "</font></TD>"
            Strdisp = Strdisp & "<TD align = right><Font size=2>" & HtmlText(dt.Rows(0).Item("Qty")) & "</font></TD></TR>"
            Dim Ttlqty As Integer

            ' The running total starts from the first row, and Val turns each Qty into a number.
            ' For example, quantities 100 and 250 give a Total row of 350.
            Ttlqty = Val(dt.Rows(0).Item("Qty"))
            For j = 1 To dt.Rows.Count - 1
                ' IpoNo, OrderNo and Style are left blank when they equal the previous row's
                ' trimmed value, so repeated groups show their key only once. Country, Destination
                ' and Qty are printed on every row.
                If Microsoft.VisualBasic.Trim(dt.Rows(j - 1).Item("Ipono")) <> Microsoft.VisualBasic.Trim(dt.Rows(j).Item("Ipono")) Then
                    Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>" & HtmlText(dt.Rows(j).Item("Ipono")) & "</font></TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>&nbsp;</font></TD>"
                End If

                If Microsoft.VisualBasic.Trim(dt.Rows(j - 1).Item("OrderNo")) <> Microsoft.VisualBasic.Trim(dt.Rows(j).Item("OrderNo")) Then
                    Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(dt.Rows(j).Item("OrderNo")) & "</font></TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>&nbsp;</font></TD>"
                End If

                If Microsoft.VisualBasic.Trim(dt.Rows(j - 1).Item("Style")) <> Microsoft.VisualBasic.Trim(dt.Rows(j).Item("Style")) Then
                    Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(dt.Rows(j).Item("Style")) & "</font></TD>"
                Else
                    Strdisp = Strdisp & "<TD><Font size=2>&nbsp;</font></TD>"
                End If

                Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(dt.Rows(j).Item("Country")) & "</font></TD>"
                Strdisp = Strdisp & "<TD><Font size=2>" & HtmlText(dt.Rows(j).Item("Dest")) & "</font></TD>"
                Strdisp = Strdisp & "<TD align=right><Font size=2>" & HtmlText(dt.Rows(j).Item("Qty")) & "</font></TD></TR>"
                Ttlqty = Ttlqty + Val(dt.Rows(j).Item("Qty"))
            Next
            Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray><TD colspan=5><Font size=2 ><strong>Total</strong></font></TD>"
            Strdisp = Strdisp & "<TD align=right><Font size=2><strong>" & Ttlqty.ToString & "</strong></font></TD></TR>"
            Strdisp = Strdisp & "</Table><P></P>"
            dt = Nothing

        End If


        ' The packing instructions come from a separate query, not from the amendment result.
        If chkPckInst.Checked = True Then
            ' Val(Trim(...)) turns the IPO text box into a number before it goes into the SQL
            ' text, so "12A" becomes 12 and text that is not a number becomes 0.
            sqlstring = " Select Ins from tblOrderPckDtl where IPONO = " & Val(Trim(txtIpono.Text)) & " Order by SlNo "
            xmlstring = OBJDCON.ExecuteQuery(sqlstring).OuterXml
            ' ds1 is replaced here, because the amendment and country tables are no longer read
            ' after this point.
            ds1 = GetDataSet(xmlstring, "")
            If ds1.Tables.Count > 0 Then
                Strdisp = Strdisp & "<BR><Font Face=Verdana size=2 ><u><b>Packing Instructions</b></u></font><br>"
                Strdisp = Strdisp & "<BR><Table width=700 bordercolordark = white bordercolorlight = gray border=1 CellSpacing  = 0 >"
                Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray>"
                Strdisp = Strdisp & "<TD><font face = verdana size = 2 align = center width = 4%>SlNo</font></td>"
                Strdisp = Strdisp & "<TD><font face = verdana align = center size = 2>Instructions</font></td>"
                Strdisp = Strdisp & "</TR>"

                ' Rows come back ordered by SlNo, but the printed serial is the row's position
                ' plus one, not the stored SlNo.
                For k = 0 To ds1.Tables(0).Rows.Count - 1

                    Strdisp = Strdisp & "<TR bordercolordark=White  bordercolorlight=Gray>"

                    Strdisp = Strdisp & "<TD><font face = verdana align = center size = 2>" & (k + 1).ToString & "</font></td>"
                    Strdisp = Strdisp & "<TD><font face = verdana size = 2>" & HtmlText(ds1.Tables(0).Rows(k).Item("Ins")) & "</Font></td>"
                    Strdisp = Strdisp & "</TR>"

                Next

            End If
        End If

        Strdisp = Strdisp & "</Body></Html>"


        ' FileMode.Create overwrites the file if it exists, so every report run reuses this one
        ' file path and replaces the previous output.
        fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
        Dim s As New StreamWriter(fs)
        s.Write(Strdisp)
        ' Closing the writer flushes the page to disk before the browser control loads it below.
        s.Close()
        fs.Close()


        Dim Frep As New frmReports
        ' The report window shows the saved file, not the string in memory.
        Frep.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        Frep.Show()
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Convert.ToString turns DBNull and Nothing into an empty string, so null database fields
    ''' print as blank cells. HtmlEncode then escapes markup characters such as &lt; and &amp;, so
    ''' field text cannot change the page structure.
    ''' </summary>
    Private Shared Function HtmlText(ByVal value As Object) As String
        Return System.Net.WebUtility.HtmlEncode(Convert.ToString(value))
    End Function


#End Region


End Class
