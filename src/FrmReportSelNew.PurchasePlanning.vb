' Builds an HTML purchase-planning report for one IPO and opens it in a report window.
' Win_PurchasePlanningNew asks the WovenService web service for the order header, the fabric plan
' and the trim plan as XML, and turns each result into a DataSet. It then appends HTML to two
' strings: strMainHtml for the header block and strTmpHtml for the two plan tables. The form's
' checked list boxes decide which columns appear: CLBfabric, CLBFpoPlan and CLBfActual for fabric,
' and CLBTrim, CLBTpoPlan and CLBTactual for trims. The header and body loops test the same boxes
' in the same order, so the cells line up. The joined HTML is written to Report.html under the
' common application data path and shown in a new frmReports.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Net
Imports System.Xml

Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces the report for IPO number lngIpono. The Actual date group and the four trailing
    ''' delivery and quantity columns are added, to both the headers and the rows, only when
    ''' ReportTag is "PPS". A zero lngIpono skips the order header block, but both plan tables are
    ''' still requested for IPO 0. Every failure, whether from the service, the XML, a missing
    ''' column or the file write, lands in the single Catch at the end.
    ''' </summary>
    Public Sub Win_PurchasePlanningNew(ByVal lngIpono As Long, ByVal ReportTag As String)
        Dim dsGepr As DataSet
        Dim RsReport As DataSet
        Dim n As Integer
        ' Holds the fabric table and then the trim table. Like the other String locals, it starts
        ' as Nothing, which & concatenation treats as an empty string.
        Dim strTmpHtml As String
        ' Holds the order header block. The plan tables are appended to it only after both have
        ' been built.
        Dim strMainHtml As String
        Dim strSql As String
        Dim m As Integer
        Dim RecSelected As Integer
        Dim SndmrkCap As String
        Dim ilngRow As Long
        Dim TmpHead As String
        ' First gathers the second header row of fabric sub-columns, then is overwritten with the
        ' whole two-row fabric header.
        Dim TmpActHead As String
        Dim TmpGmtActHead As String
        ' Counts the checked Po Plan sub-columns for fabric and becomes the colspan of the Po Plan
        ' group cell. Integer locals start at 0, so each call begins its count from zero.
        Dim act1 As Integer
        Dim xdom As XmlDocument
        Dim g As Integer
        Dim TmptrmHead As String
        ' Trim counterpart of act1: the colspan of the trim Po Plan group cell.
        Dim actt1 As Integer
        ' Trim counterpart of acts1: the colspan of the trim Actual group cell.
        Dim actts1 As Integer

        ' Counts the checked Actual sub-columns for fabric and becomes the colspan of the Actual
        ' group cell.
        Dim acts1 As Integer
        ' Trim counterpart of TmpActHead: first the second header row, then the whole trim header.
        Dim TmptrmActHead As String
        Dim TmpGmtActtHead As String
        Dim RsReport2 As DataSet
        Dim ilngTrow As Long


        ' Created up front and reused for the trim XML, where LoadXml replaces whatever the fabric
        ' XML left in it.
        xdom = New XmlDocument
        Dim strXml As String
        Dim remotePoplan As WovenServ.WovenService
        remotePoplan = New WovenServ.WovenService
        RsReport = New DataSet
        Try

            ' The order header block is built only for a non-zero IPO. The fabric and trim
            ' sections below run either way.
            If lngIpono <> 0 Then
                Dim dsRepData As DataSet
                Dim sSql As String
                strSql = ""
                dsRepData = New DataSet
                strXml = ""
                strXml = remotePoplan.PostAcutalPoPlaced(Val(lngIpono))
                strXml = ""

                RsReport2 = New DataSet
                Dim Rs1 As DataSet
                strSql = ""
                ' Returns one row per order detail, joined to its header and to the company,
                ' buyer, season and garment masters for this IPO. Dates are converted with style
                ' 103, so they come back as dd/mm/yyyy text. Val turns the Long into a number
                ' before it is appended to the SQL text.
                strSql = " Select OD.OrderId,Company,Buyer, OD.OrderNo,OD.Style,OD.ArtNo,  OM.IPONO,Convert(Varchar(10),OM.IPODt,103) as IpoDt,S.Season,Convert(Varchar(10),OD.OrderDt,103) as OrderDt,  Convert(VarChar(10),OD.ShipDt,103) as ShipDt,G.Garment,OM.TotalQty as Qty  From tblOrderDtl OD, tblOrderHdr OM,tblCompanyMst C,  tblBuyerMst B,  tblSeasonMst S,tblGarmentMst  G  Where OM.CompanyId=C.CompanyId and OM.BuyerId=B.BuyerId and S.SeasonId=OD.SeasonId  and G.GarmentId=Od.GarmentId and OM.Ipono = OD.Ipono and OM.Ipono=" & Val(lngIpono)
                remotePoplan = New WovenServ.WovenService
                ' The query text goes to the service's ExecuteQuery, and modCommon.GetDataSet
                ' reads the XML result into a DataSet.
                strXml = remotePoplan.ExecuteQuery(Trim(strSql)).OuterXml
                RsReport2 = modCommon.GetDataSet(strXml, "")
                ' Only the first returned row is used, so when several detail rows match, the
                ' header shows the first one. A table with no rows makes Rows(0) throw, which ends
                ' the whole report in the Catch.
                If RsReport2.Tables.Count > 0 Then
                    Dim Rs As DataRow
                    Rs = RsReport2.Tables(0).Rows(0)
                    Dim sStyle As String
                    ' Joins style and art number with " / " only when the trimmed art number is
                    ' non-empty. For example, Style "S100" with ArtNo "A7" gives "S100 / A7", and
                    ' an empty ArtNo gives "S100". The outer Trim applied when the cell is written
                    ' removes any trailing blanks left from the art number.
                    sStyle = Trim(CType(RsReport2.Tables(0).Rows(0).Item("Style"), String)) & IIf(Len(Trim(CType(RsReport2.Tables(0).Rows(0).Item("ArtNo"), String))) > 0, " / " & RsReport2.Tables(0).Rows(0).Item("ArtNo"), "")
                    ' The opening Html and Body tags are written only here. When lngIpono is zero
                    ' or the query returns no table, the file starts directly with the plan
                    ' tables.
                    strMainHtml = strMainHtml & "<Html><Body>"
                    strMainHtml = strMainHtml & "<center><Font  face=verdana Color=black size=4 align = Center><u><b>Purchase Planning</b></u></font></center><BR>"

                    ' A grid of label/value cell pairs. Each pair of lines below writes two
                    ' fields, and the second line of each pair closes the row.
                    strMainHtml = strMainHtml & "<Table width=700 Border = 1 cellspacing=0 bordercolordark=white bordercolorlight=gray>"

                    ' Every text value in this block is trimmed and HTML-encoded, so characters
                    ' such as < or & show as text rather than markup. A DBNull value fails the
                    ' CType to String and ends the report in the Catch.
                    strMainHtml = strMainHtml & "<TD><Font size=2> Company</TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(CType(Rs("Company"), String))) & "</font></TD>"
                    strMainHtml = strMainHtml & "<TD><Font size=2> IPO No/Date</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(CType(Rs("Ipono"), String))) & " - " & WebUtility.HtmlEncode(Trim(CType(Rs("IpoDt"), String))) & "</font></TD></TR>"

                    strMainHtml = strMainHtml & "<TD><Font size=2> Buyer</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(CType(Rs("Buyer"), String))) & "</font></TD>"
                    strMainHtml = strMainHtml & "<TD><Font size=2> Season</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(CType(Rs("Season"), String))) & "</font></TD></TR>"

                    strMainHtml = strMainHtml & "<TD><Font size=2> Order No.</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(CType(Rs("Orderno"), String))) & "</font></TD>"
                    strMainHtml = strMainHtml & "<TD><Font size=2> Order Date</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(CType(Rs("OrderDt"), String))) & "</font></TD></TR>"

                    strMainHtml = strMainHtml & "<TD><Font size=2> Style/Art</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(sStyle)) & "</font></TD>"
                    strMainHtml = strMainHtml & "<TD><Font size=2> Quantity</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(CType(Rs("Qty"), String))) & "</font></TD></TR>"

                    strMainHtml = strMainHtml & "<TD><Font size=2> Garment Desc.</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(CType(Rs("Garment"), String))) & "</font></TD>"
                    strMainHtml = strMainHtml & "<TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(CType(Rs("Shipdt"), String))) & "</font></TD></TR>"


                    strMainHtml = strMainHtml & "</Table>"
                    Rs = Nothing
                End If
            End If

            ' Fetches the fabric plan for the IPO. CInt narrows the Long, so a value beyond the
            ' Integer range throws an OverflowException that the Catch handles. The "Edit"
            ' argument is passed through unchanged.
            strXml = remotePoplan.PurPlanFabRptRetrive(CInt(lngIpono), "Edit").OuterXml
            xdom = New XmlDocument
            xdom.LoadXml(strXml)
            ' cnvtToDs turns the loaded XML into the DataSet whose first table feeds both the
            ' header and the body loop.
            dsGepr = cnvtToDs(xdom)

            If dsGepr.Tables.Count > 0 Then
                Dim rsSamp As DataRow

                ' Row 0 is read before any header is built, so a fabric plan with no rows throws
                ' here. The report then ends in the Catch instead of printing an empty table.
                rsSamp = dsGepr.Tables(0).Rows(0)
                ' Starts the first header row. Plain columns get rowspan 2 so they cover both
                ' header rows, which leaves the second row for the Po Plan and Actual sub-columns.
                TmpHead = TmpHead & "<TR>"
                ' Each CLBfabric box is tested by position, with index 0 as the first item. The
                ' body loop tests the same positions in the same order. A change here needs the
                ' matching change there, or cells shift under the wrong heading.
                If CLBfabric.GetItemChecked(0) = True Then
                    TmpHead = TmpHead & " <TD rowspan = 2 Align = Center Width = 150><Font size = 2 >Design / Color </Font></TD>"
                    RecSelected = RecSelected + 1

                End If
                If CLBfabric.GetItemChecked(1) = True Then
                    TmpHead = TmpHead & " <TD rowspan = 2 Align = Center Width = 150 ><Font size = 2 >CntCns  </Font></TD>"
                    RecSelected = RecSelected + 1
                End If
                If CLBfabric.GetItemChecked(2) = True Then
                    TmpHead = TmpHead & " <TD rowspan = 2 Align = Center Width = 150><Font size = 2 >Width  </Font></TD>"
                    RecSelected = RecSelected + 1
                End If
                If CLBfabric.GetItemChecked(3) = True Then
                    TmpHead = TmpHead & " <TD rowspan = 2  Align = Center Width = 150><Font size = 2 >Reference </Font></TD>"
                    RecSelected = RecSelected + 1
                End If
                If CLBfabric.GetItemChecked(4) = True Then
                    TmpHead = TmpHead & " <TD  rowspan = 2 Align = Center Width = 150><Font size = 2 >Estimate Qty </Font></TD>"
                    RecSelected = RecSelected + 1
                End If
                If CLBfabric.GetItemChecked(5) = True Then
                    TmpHead = TmpHead & " <TD  rowspan = 2 Align = Center Width = 150><Font size = 2 >Requisition Made Date  </Font></TD>"
                    RecSelected = RecSelected + 1
                End If
                If CLBfabric.GetItemChecked(6) = True Then
                    TmpHead = TmpHead & " <TD  rowspan = 2 Align = Center Width = 75><Font size = 2 >Request Received Dt  </Font></TD>"
                    RecSelected = RecSelected + 1
                End If

                If CLBfabric.GetItemChecked(7) = True Then

                    TmpHead = TmpHead & " <TD  rowspan = 2 Align = Center Width = 75><Font size = 2 >Required Delivery Dt     </Font></TD>"
                    RecSelected = RecSelected + 1
                End If
                ' Box 8 switches on the Po Plan group, and CLBFpoPlan picks which of its three
                ' dates appear. Their cells go to TmpActHead, the second header row, without
                ' rowspan.
                If CLBfabric.GetItemChecked(8) = True Then
                    If CLBFpoPlan.GetItemChecked(0) = True Then
                        TmpActHead = TmpActHead & " <TD  Align = Center Width = 75><Font size = 2 >Po Date  </Font></TD>"
                        act1 = act1 + 1
                    End If

                    If CLBFpoPlan.GetItemChecked(1) = True Then
                        TmpActHead = TmpActHead & " <TD  Align = Center Width = 75><Font size = 2 >First Pcs Date  </Font></TD>"
                        act1 = act1 + 1
                    End If
                    If CLBFpoPlan.GetItemChecked(2) = True Then
                        TmpActHead = TmpActHead & " <TD  Align = Center Width = 75><Font size = 2 >Bulk Date  </Font></TD>"
                        act1 = act1 + 1
                    End If
                End If
                ' The file sets no Option Compare, so the Binary default makes this comparison
                ' case-sensitive: "pps" does not match.
                If ReportTag = "PPS" Then

                    ' Box 9 switches on the Actual group, and CLBfActual picks its three dates.
                    ' They are added to the second header row after any Po Plan sub-columns.
                    If CLBfabric.GetItemChecked(9) = True Then
                        If CLBfActual.GetItemChecked(0) = True Then
                            TmpActHead = TmpActHead & " <TD Align = Center Width = 75><B><Font size = 2 >Actual Po Date  </Font></TD>"
                            acts1 = acts1 + 1
                        End If
                        If CLBfActual.GetItemChecked(1) = True Then
                            TmpActHead = TmpActHead & " <TD  Align = Center Width = 75><B><Font size = 2 >Actual First Pcs Date  </Font></TD>"
                            acts1 = acts1 + 1
                        End If
                        If CLBfActual.GetItemChecked(2) = True Then

                            TmpActHead = TmpActHead & " <TD Align = Center Width = 75><B><Font size = 2 >Actual Bulk Date  </Font></TD>"
                            acts1 = acts1 + 1
                        End If
                    End If

                    ' Writes the group cells that span the sub-columns. With Po Plan boxes 0 and 2
                    ' checked, act1 is 2, so "Po Plan" gets Colspan = 2 over Po Date and Bulk Date
                    ' in the second row. Only checked groups get a cell, and both group cells are
                    ' written inside the PPS branch.
                    If CLBfabric.GetItemChecked(8) = True Or CLBfabric.GetItemChecked(9) = True Then
                        If CLBfabric.GetItemChecked(8) = True Then
                            TmpHead = TmpHead & "<TD Width=80 border = 1 align = Center" & " Colspan = " & act1.ToString & "><Font   face=verdana Color=black size=0.1cm align = center><B><Center>Po Plan</Center></B></TD>"
                        End If
                        If Trim(ReportTag) = "PPS" Then
                            If CLBfabric.GetItemChecked(9) = True Then
                                TmpHead = TmpHead & "<TD Width=80 align = Center" & " Colspan = " & acts1.ToString & "><Font   face=verdana Color=black size=0.1cm ><B><Center>Actual</Center></B></TD>"
                            End If
                        End If
                    End If
                    ' COLSEASON, COLSHIPMODE, COLSHIPPEDQTY and COLINVOICENO are class constants
                    ' used here as positions in CLBfabric. The body loop uses the same constants
                    ' for its last four cells. GetItemChecked throws when a position is past the
                    ' end of the list, which the Catch then reports.
                    If CLBfabric.GetItemChecked(COLSEASON) = True Then
                        TmpHead = TmpHead & " <TD rowspan = 2 Align = Center Width = 75><B><Font size = 2 > Po Delivery Date</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(COLSHIPMODE) Then
                        TmpHead = TmpHead & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 >Po Qty  </Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(COLSHIPPEDQTY) Then
                        TmpHead = TmpHead & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 >Received  </Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(COLINVOICENO) Then
                        TmpHead = TmpHead & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 >Bal Received  </Font></TD>"
                    End If
                End If
                ' Closes the first header row; the second row is attached next.
                TmpHead = TmpHead & "</TR>"

                ' TmpActHead, not TmpHead, is what gets written as the table header. When at
                ' least one Po Plan or Actual sub-column is chosen, it becomes the first
                ' header row followed by a second row of those sub-columns. When none is
                ' chosen, it is the first header row followed by an empty second row.
                If Trim(TmpActHead).Length > 0 Then
                    TmpActHead = TmpHead & "<tr>" & TmpActHead & "</tr>"
                Else
                    TmpActHead = TmpHead & "<tr></tr>"
                End If
                ' Opens the fabric table with its two-row header. The body rows come from the loop
                ' that follows.
                strTmpHtml = strTmpHtml & "<BR>"
                strTmpHtml = strTmpHtml & "<center><font face ='Courier New' size=2><b>Fabric Planning</b></font></center>"
                strTmpHtml = strTmpHtml & "<table border=1 CellSpacing  = 0 width =950 bordercolordark=white bordercolorlight=gray>"
                strTmpHtml = strTmpHtml & TmpActHead

                rsSamp = Nothing

                ' Adds one body row per fabric plan row, with cells in header order.
                For ilngRow = 0 To dsGepr.Tables(0).Rows.Count - 1
                    rsSamp = dsGepr.Tables(0).Rows(ilngRow)

                    strTmpHtml = strTmpHtml & "<TR>"
                    If CLBfabric.GetItemChecked(0) = True Then
                        ' Text is cut to 20 characters before encoding, so entity expansion
                        ' does not count toward the limit. For example, a 25-character colour
                        ' shows its first 20 characters. The trailing &nbsp; keeps an empty
                        ' cell from collapsing its border.
                        strTmpHtml = strTmpHtml & "<TD><Font size = 2 >" & WebUtility.HtmlEncode(Microsoft.VisualBasic.Left(Trim(CType(rsSamp("Color"), String)), 20)) & " &nbsp;</Font></TD>"
                    End If

                    ' Uses the same 20-character cut, encoding and trailing &nbsp; as the colour
                    ' cell.
                    If CLBfabric.GetItemChecked(1) = True Then
                        strTmpHtml = strTmpHtml & "<TD><Font size = 2 >" & WebUtility.HtmlEncode(Microsoft.VisualBasic.Left(Trim(CType(rsSamp("Counts"), String)), 20)) & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(2) = True Then
                        strTmpHtml = strTmpHtml & "<TD><Font size = 2 >" & WebUtility.HtmlEncode(Microsoft.VisualBasic.Left(Trim(CType(rsSamp("Width"), String)), 20)) & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(3) = True Then
                        strTmpHtml = strTmpHtml & "<TD><Font size = 2 >" & WebUtility.HtmlEncode(Microsoft.VisualBasic.Left(Trim(CType(rsSamp("Reference"), String)), 20)) & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(4) = True Then
                        ' Quantities go through Val and are shown with two decimals. For example,
                        ' "12.5" prints as 12.50, and text that does not start with a number
                        ' prints as 0.00.
                        strTmpHtml = strTmpHtml & "<TD Align  =  Right><Font size = 2 >" & Format(Val(rsSamp("Estimate")), "#0.00") & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(5) = True Then
                        ' Printed as returned, after Trim and HTML encoding.
                        strTmpHtml = strTmpHtml & "<TD Align  =  Right><Font size = 2 >" & WebUtility.HtmlEncode(Trim(CType(rsSamp("RequestMadeDt"), String))) & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(6) = True Then
                        ' A date equal to "01/01/1900" prints as a blank cell; any other value
                        ' prints as returned, after Trim. The same rule holds for every planned,
                        ' actual and delivery date below. The &nbsp; keeps even a blank cell
                        ' bordered.
                        strTmpHtml = strTmpHtml & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(CType(rsSamp("PoDeptRcdDt"), String)) = "01/01/1900", "", Trim(CType(rsSamp("PoDeptRcdDt"), String))) & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(7) = True Then
                        strTmpHtml = strTmpHtml & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(CType(rsSamp("SpecReqDt"), String)) = "01/01/1900", "", Trim(CType(rsSamp("SpecReqDt"), String))) & " &nbsp;</Font></TD>"
                    End If

                    ' The Po Plan cells repeat the header's checks, so their number equals act1
                    ' and they sit under the Po Plan group cell.
                    If CLBfabric.GetItemChecked(8) = True Then
                        If CLBFpoPlan.GetItemChecked(0) = True Then
                            strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsSamp("PlanPoDt"), String)) = "01/01/1900", "", Trim(CType(rsSamp("PlanPoDt"), String))) & " &nbsp;</Font></TD>"
                        End If
                        If CLBFpoPlan.GetItemChecked(1) = True Then
                            strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsSamp("PlanFstRecDt"), String)) = "01/01/1900", "", Trim(CType(rsSamp("PlanFstRecDt"), String))) & " &nbsp;</Font></TD>"
                        End If
                        If CLBFpoPlan.GetItemChecked(2) = True Then
                            strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsSamp("PlanSndRecDt"), String)) = "01/01/1900", "", Trim(CType(rsSamp("PlanSndRecDt"), String))) & " &nbsp;</Font></TD>"
                        End If

                    End If
                    ' The Actual dates and the four trailing cells appear only for the PPS report,
                    ' matching the header branch.
                    If Trim(ReportTag) = "PPS" Then
                        If CLBfabric.GetItemChecked(9) = True Then
                            If CLBfActual.GetItemChecked(0) = True Then
                                strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsSamp("ActPoDt"), String)) = "01/01/1900", "", Trim(CType(rsSamp("ActPoDt"), String))) & " &nbsp;</Font></TD>"
                            End If
                            If CLBfActual.GetItemChecked(1) = True Then
                                strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsSamp("ActFstRecDt"), String)) = "01/01/1900", "", Trim(CType(rsSamp("ActFstRecDt"), String))) & " &nbsp;</Font></TD>"
                            End If
                            If CLBfActual.GetItemChecked(2) = True Then
                                strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsSamp("ActSndRecDt"), String)) = "01/01/1900", "", Trim(CType(rsSamp("ActSndRecDt"), String))) & " &nbsp;</Font></TD>"
                            End If
                        End If
                        ' Each of these four cells is tested with the same constant as its
                        ' heading, so it lands in the same column position.
                        If CLBfabric.GetItemChecked(COLSEASON) Then
                            strTmpHtml = strTmpHtml & "<TD><Font size = 2 >" & IIf(Trim(CType(rsSamp("ActReqDelDt"), String)) = "01/01/1900", "", Trim(CType(rsSamp("ActReqDelDt"), String))) & " &nbsp;</Font></TD>"
                        End If
                        If CLBfabric.GetItemChecked(COLSHIPMODE) Then
                            strTmpHtml = strTmpHtml & "<TD Align  =  Right><Font size = 2 >" & Format(Val(rsSamp("Ordered")), "#0.00") & " &nbsp;</Font></TD>"
                        End If
                        If CLBfabric.GetItemChecked(COLSHIPPEDQTY) Then
                            strTmpHtml = strTmpHtml & "<TD Align  =  Right><Font size = 2 >" & Format(Val(rsSamp("Received")), "#0.00") & " &nbsp;</Font></TD>"
                        End If
                        If CLBfabric.GetItemChecked(COLINVOICENO) Then
                            strTmpHtml = strTmpHtml & "<TD Align  =  Right><Font size = 2 >" & Format(Val(rsSamp("BalReceived")), "#0.00") & " &nbsp;</Font></TD>"
                        End If
                    End If

                    strTmpHtml = strTmpHtml & "</TR>"
                    rsSamp = Nothing
                Next
                strTmpHtml = strTmpHtml & "</Table>"
            End If
            ' The trim section starts from a fresh DataSet and reuses the same service object and
            ' XmlDocument.
            strXml = Nothing
            dsGepr = New DataSet
            ' Fetches the trim plan for the same IPO in the same way as the fabric plan. The same
            ' Integer range rule and the same Catch apply.
            strXml = remotePoplan.PurPlanTrimRptRetrive(CInt(lngIpono), "Edit").OuterXml
            xdom.LoadXml(strXml)
            dsGepr = cnvtToDs(xdom)
            If dsGepr.Tables.Count > 0 Then
                Dim rsTrim As DataRow
                Dim rsItem As DataRow
                ' As with fabric, row 0 is read before the headers, so a trim plan with no rows
                ' throws here and no report is shown.
                rsTrim = dsGepr.Tables(0).Rows(0)
                ' Builds the trim header row as for fabric, but from CLBTrim, CLBTpoPlan and
                ' CLBTactual. The trim body loop again tests the same positions in the same order.
                TmptrmHead = TmptrmHead & "<TR>"
                If CLBTrim.GetItemChecked(0) = True Then

                    TmptrmHead = TmptrmHead & " <TD rowspan = 2 Align = Center Width = 150><Font size = 2 >ItemType / Desc </Font></TD>"
                    g = g + 1

                End If
                If CLBTrim.GetItemChecked(1) = True Then
                    TmptrmHead = TmptrmHead & " <TD rowspan = 2  Align = Center Width = 150 ><Font size = 2 >ItStyle  </Font></TD>"
                    g = g + 1
                End If
                If CLBTrim.GetItemChecked(2) = True Then
                    TmptrmHead = TmptrmHead & " <TD rowspan = 2  Align = Center Width = 150><Font size = 2 >ItColor  </Font></TD>"
                    g = g + 1
                End If
                If CLBTrim.GetItemChecked(3) = True Then
                    TmptrmHead = TmptrmHead & " <TD rowspan = 2  Align = Center Width = 150><Font size = 2 >ItSize </Font></TD>"
                    g = g + 1
                End If
                If CLBTrim.GetItemChecked(4) = True Then
                    TmptrmHead = TmptrmHead & " <TD rowspan = 2  Align = Center Width = 150><Font size = 2 >Estimate </Font></TD>"
                    g = g + 1
                End If
                If CLBTrim.GetItemChecked(5) = True Then
                    TmptrmHead = TmptrmHead & " <TD rowspan = 2  Align = Center Width = 75><Font size = 2 >Requisition Made Dt  </Font></TD>"
                    g = g + 1
                End If
                If CLBTrim.GetItemChecked(6) = True Then
                    TmptrmHead = TmptrmHead & " <TD rowspan = 2  Align = Center Width = 75><Font size = 2 >Request Received Dt  </Font></TD>"
                    g = g + 1
                End If

                If CLBTrim.GetItemChecked(7) = True Then
                    TmptrmHead = TmptrmHead & " <TD rowspan = 2  Align = Center Width = 75><Font size = 2 >Required Delivery Dt     </Font></TD>"
                    g = g + 1
                End If
                ' Box 8 of CLBTrim brings in the trim Po Plan dates, counted in actt1 for the
                ' group's colspan.
                If CLBTrim.GetItemChecked(8) = True Then
                    If CLBTpoPlan.GetItemChecked(0) = True Then
                        TmptrmActHead = TmptrmActHead & " <TD Align = Center Width = 75><Font size = 2 >Po Date  </Font></TD>"
                        actt1 = actt1 + 1
                    End If
                    If CLBTpoPlan.GetItemChecked(1) = True Then
                        TmptrmActHead = TmptrmActHead & " <TD Align = Center Width = 75><Font size = 2 >First Pcs Date  </Font></TD>"
                        actt1 = actt1 + 1
                    End If
                    If CLBTpoPlan.GetItemChecked(2) = True Then

                        TmptrmActHead = TmptrmActHead & " <TD Align = Center Width = 75><Font size = 2 >Bulk Date  </Font></TD>"
                        actt1 = actt1 + 1
                    End If
                End If
                If ReportTag = "PPS" Then


                    ' Box 9 of CLBTrim brings in the trim Actual dates, counted in actts1.
                    If CLBTrim.GetItemChecked(9) = True Then
                        If CLBTactual.GetItemChecked(0) = True Then
                            TmptrmActHead = TmptrmActHead & " <TD Align = Center Width = 75><B><Font size = 2 >Actual Po Date  </Font></TD>"
                            actts1 = actts1 + 1
                        End If
                        If CLBTactual.GetItemChecked(1) = True Then
                            TmptrmActHead = TmptrmActHead & " <TD Align = Center Width = 75><B><Font size = 2 >Actual First Pcs Date  </Font></TD>"
                            actts1 = actts1 + 1
                        End If
                        If CLBTactual.GetItemChecked(2) = True Then
                            TmptrmActHead = TmptrmActHead & " <TD Align = Center Width = 75><B><Font size = 2 >Actual Bulk Date  </Font></TD>"
                            actts1 = actts1 + 1

                        End If
                    End If
                    ' Follows the same colspan rule as fabric. With all three Actual boxes
                    ' checked, actts1 is 3, so "Actual" spans three cells of the second row.
                    If CLBTrim.GetItemChecked(8) = True Or CLBTrim.GetItemChecked(9) = True Then
                        If CLBTrim.GetItemChecked(8) = True Then
                            TmptrmHead = TmptrmHead & "<TD Width=80 border = 1 align = Center" & " Colspan = " & actt1.ToString & "><Font   face=verdana Color=black size=0.1cm align = center><B><Center>Po Plan</Center></B></TD>"
                        End If
                        If Trim(ReportTag) = "PPS" Then
                            If CLBTrim.GetItemChecked(9) = True Then
                                TmptrmHead = TmptrmHead & "<TD Width=80 align = Center" & " Colspan = " & actts1.ToString & "><Font   face=verdana Color=black size=0.1cm ><B><Center>Actual</Center></B></TD>"
                            End If
                        End If
                    End If
                    ' The same class constants serve as positions in CLBTrim, so this list box
                    ' needs items at those positions too.
                    If CLBTrim.GetItemChecked(COLSEASON) = True Then
                        TmptrmHead = TmptrmHead & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 > Po Delivery Date</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(COLSHIPMODE) Then
                        TmptrmHead = TmptrmHead & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 >Po Qty  </Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(COLSHIPPEDQTY) Then
                        TmptrmHead = TmptrmHead & " <TD  rowspan = 2 Align = Center Width = 75><B><Font size = 2 >Received  </Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(COLINVOICENO) Then
                        TmptrmHead = TmptrmHead & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 >Bal Received  </Font></TD>"
                    End If
                End If
                TmptrmHead = TmptrmHead & "</TR>"
                ' As with fabric, this is the two-row header with the trim sub-columns, or the
                ' first header row followed by an empty second row when none is chosen.
                If Trim(TmptrmActHead).Length > 0 Then
                    TmptrmActHead = TmptrmHead & "<tr>" & TmptrmActHead & "</tr>"
                Else
                    TmptrmActHead = TmptrmHead & "<tr></tr>"
                End If
                ' The trim table is appended after the fabric table in the same string, so it
                ' appears below it on the page.
                strTmpHtml = strTmpHtml & "<BR>"
                strTmpHtml = strTmpHtml & "<center><font face ='Courier New' size=2><b>Trims Planning</b></font></center>"
                strTmpHtml = strTmpHtml & "<table border=1 CellSpacing  = 0 width =950 bordercolordark=white bordercolorlight=gray>"
                strTmpHtml = strTmpHtml & TmptrmActHead

                rsTrim = Nothing

                ' Adds one body row per trim plan row, with cells in trim header order.
                For ilngTrow = 0 To dsGepr.Tables(0).Rows.Count - 1
                    rsTrim = dsGepr.Tables(0).Rows(ilngTrow)

                    strTmpHtml = strTmpHtml & "<TR>"
                    If CLBTrim.GetItemChecked(0) = True Then
                        ' Text cells are cut to 20 characters before encoding, as in the fabric
                        ' table.
                        strTmpHtml = strTmpHtml & "<TD><Font size = 2 >" & WebUtility.HtmlEncode(Microsoft.VisualBasic.Left(Trim(CType(rsTrim("ItemType"), String)), 20)) & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(1) = True Then
                        strTmpHtml = strTmpHtml & "<TD><Font size = 2 >" & WebUtility.HtmlEncode(Microsoft.VisualBasic.Left(Trim(CType(rsTrim("ItStyle"), String)), 20)) & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(2) = True Then
                        strTmpHtml = strTmpHtml & "<TD><Font size = 2 >" & WebUtility.HtmlEncode(Microsoft.VisualBasic.Left(Trim(CType(rsTrim("ItColor"), String)), 20)) & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(3) = True Then
                        strTmpHtml = strTmpHtml & "<TD><Font size = 2 >" & WebUtility.HtmlEncode(Microsoft.VisualBasic.Left(Trim(CType(rsTrim("ItSize"), String)), 20)) & " &nbsp;</Font></TD>"
                    End If

                    If CLBTrim.GetItemChecked(4) = True Then
                        ' Shown with two decimals via Val, as in the fabric table.
                        strTmpHtml = strTmpHtml & "<TD Align  =  Right><Font size = 2 >" & Format(Val(rsTrim("Estimate")), "#0.00") & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(5) = True Then
                        strTmpHtml = strTmpHtml & "<TD Align  =  Right><Font size = 2 >" & WebUtility.HtmlEncode(Trim(CType(rsTrim("RequestMadeDt"), String))) & " &nbsp;</Font></TD>"
                    End If


                    If CLBTrim.GetItemChecked(6) = True Then
                        ' A date of 01/01/1900 is shown blank, as with the fabric dates.
                        strTmpHtml = strTmpHtml & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(CType(rsTrim("PoDeptRcdDt"), String)) = "01/01/1900", "", Trim(CType(rsTrim("PoDeptRcdDt"), String))) & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(7) = True Then
                        strTmpHtml = strTmpHtml & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(CType(rsTrim("SpecReqDt"), String)) = "01/01/1900", "", Trim(CType(rsTrim("SpecReqDt"), String))) & " &nbsp;</Font></TD>"
                    End If

                    ' The trim Po Plan cells mirror the CLBTpoPlan header checks, so their number
                    ' equals actt1.
                    If CLBTrim.GetItemChecked(8) = True Then

                        If CLBTpoPlan.GetItemChecked(0) = True Then
                            strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsTrim("PlanPoDt"), String)) = "01/01/1900", "", Trim(CType(rsTrim("PlanPoDt"), String))) & " &nbsp;</Font></TD>"
                        End If

                        If CLBTpoPlan.GetItemChecked(1) = True Then
                            strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsTrim("PlanFstRecDt"), String)) = "01/01/1900", "", Trim(CType(rsTrim("PlanFstRecDt"), String))) & " &nbsp;</Font></TD>"
                        End If

                        If CLBTpoPlan.GetItemChecked(2) = True Then
                            strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsTrim("PlanSndRecDt"), String)) = "01/01/1900", "", Trim(CType(rsTrim("PlanSndRecDt"), String))) & " &nbsp;</Font></TD>"
                        End If

                    End If
                    ' The trim Actual dates and trailing columns appear for PPS only, matching the
                    ' trim header branch.
                    If Trim(ReportTag) = "PPS" Then
                        If CLBTrim.GetItemChecked(9) = True Then
                            If CLBTactual.GetItemChecked(0) = True Then
                                strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsTrim("ActPoDt"), String)) = "01/01/1900", "", Trim(CType(rsTrim("ActPoDt"), String))) & " &nbsp;</Font></TD>"
                            End If
                            If CLBTactual.GetItemChecked(1) = True Then
                                strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsTrim("ActFstRecDt"), String)) = "01/01/1900", "", Trim(CType(rsTrim("ActFstRecDt"), String))) & " &nbsp;</Font></TD>"
                            End If
                            If CLBTactual.GetItemChecked(2) = True Then
                                strTmpHtml = strTmpHtml + "<TD><Font size = 2 >" & IIf(Trim(CType(rsTrim("ActSndRecDt"), String)) = "01/01/1900", "", Trim(CType(rsTrim("ActSndRecDt"), String))) & " &nbsp;</Font></TD>"
                            End If
                        End If

                        If CLBTrim.GetItemChecked(COLSEASON) Then
                            strTmpHtml = strTmpHtml & "<TD><Font size = 2 >" & IIf(Trim(CType(rsTrim("ActReqDelDt"), String)) = "01/01/1900", "", Trim(CType(rsTrim("ActReqDelDt"), String))) & " &nbsp;</Font></TD>"
                        End If

                        If CLBTrim.GetItemChecked(COLSHIPMODE) Then
                            strTmpHtml = strTmpHtml & "<TD Align  =  Right><Font size = 2 >" & Format(Val(rsTrim("Ordered")), "#0.00") & " &nbsp;</Font></TD>"
                        End If


                        If CLBTrim.GetItemChecked(COLSHIPPEDQTY) Then
                            strTmpHtml = strTmpHtml & "<TD Align  =  Right><Font size = 2 >" & Format(Val(rsTrim("Received")), "#0.00") & " &nbsp;</Font></TD>"
                        End If
                        If CLBTrim.GetItemChecked(COLINVOICENO) Then
                            strTmpHtml = strTmpHtml & "<TD Align  =  Right><Font size = 2 >" & Format(Val(rsTrim("BalReceived")), "#0.00") & " &nbsp;</Font></TD>"
                        End If
                    End If
                    strTmpHtml = strTmpHtml & "</TR>"
                    rsTrim = Nothing
                Next
                strTmpHtml = strTmpHtml & "</Table>"
            End If

            'Concat the htmls----------------------------------

            strMainHtml = strMainHtml & strTmpHtml

            ' Closes the page once the header block and both tables have been joined.
            strMainHtml = strMainHtml & "</Body></Center></Html>"
            ' Dir returns an empty string when the file is absent. Under Option Strict Off, a
            ' non-zero length converts to True, so Kill runs only when an old Report.html exists.
            ' Every call writes to the same path, so each report replaces the last one.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If

            ' FileMode.Create makes a new file at the path. Closing the StreamWriter flushes its
            ' buffer into the stream before the stream itself is closed.
            Dim FSnew As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim sw As New StreamWriter(FSnew)
            sw.Write(strMainHtml)
            sw.Close()
            FSnew.Close()

            Dim objFrm As frmReports
            objFrm = New frmReports
            ' The new form's browser control loads the saved file from disk, so the file must be
            ' fully written and closed before this call.
            objFrm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            ' Show is not modal, so the method returns while the report window stays open, and
            ' each call opens another window.
            objFrm.Show()
        Catch ex As Exception
            ' Any exception, such as a missing row or column, a DBNull, an XML parse error or a
            ' file error, shows its full text in a message box, and the remaining steps are
            ' skipped.
            MsgBox(ex.ToString, , "Gr Stock Reports")
        End Try
    End Sub

End Class
