' Builds a "Purchase Planning" HTML report for one IPO number and shows it in a report window. The
' single method first queries the order header through a web service and renders it as a grid of
' label/value pairs. It then fetches fabric planning rows and trim planning rows, turns each into
' a DataSet, and renders each as a table whose columns follow the checked items of the form's
' checked list boxes. The ReportTag value "PPS" adds the actual-date group and the delivery,
' quantity and received columns to both tables; any other tag leaves them out of header and rows
' alike. The finished HTML is written to Report.html in the application's common data folder,
' which a new frmReports instance then navigates to, and any exception along the way is shown in a
' message box instead.
Option Strict Off
Option Explicit On
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions
Imports System.Xml
Imports System.Data.OleDb

Partial Public Class FrmReportSel
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Header code and row code must stay in step: for each table, a header cell exists only when
    ''' the same checks produce a cell in every data row, and both walk the items in the same order.
    ''' Adding a column means adding it in both places, and for a grouped column also raising the
    ''' matching counter so the group caption's colspan stays right. lngIpono goes through Val for
    ''' the header query and through CInt for the two planning calls, so a value outside the Integer
    ''' range raises an OverflowException that lands in the Catch.
    ''' </summary>
    Public Sub Win_PurchasePlanningNew(ByVal lngIpono As Long, ByVal ReportTag As String)
        ' strsql is not SQL: it accumulates the whole HTML page. Left uninitialised, it starts as
        ' Nothing, which VB string concatenation treats as an empty string.
        Dim strsql, strbody As String
        Dim strQry As String
        Dim ScanColTrims As Integer
        Dim strhead As String
        ' ScanColFpo (fabric) and ScanCPlan (trims) count the checked plan sub-columns, and
        ' ScanColAct and ScanTrimAct count the checked actual sub-columns; each count becomes the
        ' colspan of its group caption.
        Dim ScanCfa, ScanColFpo As Integer
        ' strFbody holds the first fabric header row and strFhead the sub-captions for its second
        ' row; strbody and arrutrim play the same roles for the trims table.
        Dim strFbody As String
        Dim strFhead As String
        Dim ScanColAct As Integer, ScanCPlan As Integer, ScanTrimAct As Integer
        Dim buyer As String
        Dim Style As String
        Dim ls_str, strXML As String
        Dim xmlDocRetriv, xmlDocRetriv1 As XmlDocument
        Dim RsRep As New DataSet
        Dim j As Long
        Dim m, C As Long
        Dim spOReports As WovenServ.WovenService
        Dim DrFff As DataRow
        Dim arrutrim As String
        xmlDocRetriv = New XmlDocument
        spOReports = New WovenServ.WovenService
        Try
            ' With an IPO number of 0 the order header block is skipped, but the fabric and trim
            ' sections below still run with 0, and the page then begins without its opening Html
            ' and Body tags.
            If lngIpono <> 0 Then
                strQry = ""
                RsRep = New DataSet
                ls_str = ""
                ls_str = spOReports.PostAcutalPoPlaced(Val(lngIpono))
                ls_str = ""
                RsRep = New DataSet
                strQry = ""
                ' The IPO number is joined into the text through Val, so only a number reaches the
                ' SQL. Dates are converted with style 103, giving dd/mm/yyyy strings, which the
                ' header prints as they are.
                strQry = " Select OD.OrderId,Company,Buyer, OD.OrderNo,OD.Style,OD.ArtNo, " & _
                         " OM.IPONO,Convert(Varchar(10),OM.IPODt,103) as IpoDt,S.Season,Convert(Varchar(10),OD.OrderDt,103) as OrderDt, " & _
                         " Convert(VarChar(10),OD.ShipDt,103) as ShipDt,G.Garment,OM.TotalQty as Qty " & _
                         " From tblOrderDtl OD, tblOrderHdr OM,tblCompanyMst C, " & _
                         " tblBuyerMst B, " & _
                         " tblSeasonMst S,tblGarmentMst  G " & _
                         " Where OM.CompanyId=C.CompanyId and OM.BuyerId=B.BuyerId and S.SeasonId=OD.SeasonId " & _
                         " and G.GarmentId=Od.GarmentId and OM.Ipono = OD.Ipono and OM.Ipono=" & Val(lngIpono)
                spOReports = New WovenServ.WovenService
                ls_str = spOReports.ExecuteQuery(Trim(strQry)).OuterXml
                ' The service returns an XML node whose OuterXml GetDataSet turns back into a
                ' DataSet. Only the first row is used below, even when the IPO has several detail
                ' rows joined to it; an empty table makes Rows(0) throw and ends in the Catch.
                RsRep = modCommon.GetDataSet(ls_str, "")
                If RsRep.Tables.Count > 0 Then
                    DrFff = RsRep.Tables(0).Rows(0)
                    ' Style and art number are joined with " / " only when the trimmed ArtNo is
                    ' non-empty: Style "S100" with ArtNo "A7" gives "S100 / A7", while a blank
                    ' ArtNo gives just "S100".
                    Style = Trim(RsRep.Tables(0).Rows(0).Item("Style")) & IIf(Len(Trim(RsRep.Tables(0).Rows(0).Item("ArtNo"))) > 0, " / " & RsRep.Tables(0).Rows(0).Item("ArtNo"), "")
                    ' The page and the header table are opened only here, inside the branch that
                    ' found order data.
                    strsql = strsql + "<Html><Body>"
                    strsql = strsql + "<center><Font  face=verdana Color=black size=4 align = Center><u><b>Purchase Planning</b></u></font></center><BR>"
                    ' The grid pairs labels with values, two pairs to a row: every second pair
                    ' ends with </TR>, so Company sits beside IPO No/Date, Buyer beside Season,
                    ' and so on down to Garment Desc. beside Ship Date.
                    strsql = strsql + "<Table width=700 Border = 1 cellspacing=0 bordercolordark=white bordercolorlight=gray>"
                    strsql = strsql + _
                    "<TD><Font size=2> Company</TD><TD><Font size=2>" & _
                    Trim(DrFff.Item("Company")) & _
                    "</font></TD>"
                    strsql = strsql + _
                    "<TD><Font size=2> IPO No/Date</font></TD><TD><Font size=2>" & _
                    Trim(DrFff.Item("Ipono")) & " - " & _
                    Trim(DrFff.Item("IpoDt")) & _
                    "</font></TD></TR>"
                    strsql = strsql + _
                    "<TD><Font size=2> Buyer</font></TD><TD><Font size=2>" & _
                    Trim(DrFff.Item("Buyer")) & _
                    "</font></TD>"
                    strsql = strsql + _
                    "<TD><Font size=2> Season</font></TD><TD><Font size=2>" & _
                    Trim(DrFff.Item("Season")) & _
                    "</font></TD></TR>"
                    strsql = strsql + _
                    "<TD><Font size=2> Order No.</font></TD><TD><Font size=2>" & _
                    Trim(DrFff.Item("Orderno")) & _
                    "</font></TD>"
                    strsql = strsql + _
                    "<TD><Font size=2> Order Date</font></TD><TD><Font size=2>" & _
                    Trim(DrFff.Item("OrderDt")) & _
                    "</font></TD></TR>"
                    strsql = strsql + _
                    "<TD><Font size=2> Style/Art</font></TD><TD><Font size=2>" & _
                    Trim(Style) & _
                    "</font></TD>"
                    strsql = strsql + _
                    "<TD><Font size=2> Quantity</font></TD><TD><Font size=2>" & _
                    Trim(DrFff.Item("Qty")) & _
                    "</font></TD></TR>"
                    strsql = strsql + _
                    "<TD><Font size=2> Garment Desc.</font></TD><TD><Font size=2>" & _
                    Trim(DrFff.Item("Garment")) & _
                    "</font></TD>"
                    strsql = strsql + _
                    "<TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & _
                    Trim(DrFff.Item("Shipdt")) & _
                    "</font></TD></TR>"
                    strsql = strsql + "</Table>"
                    DrFff = Nothing
                End If
            End If

            ' The fabric planning rows come from the service in "Edit" mode; the XML is loaded
            ' into a fresh XmlDocument and converted by cnvtToDs, and the same document object is
            ' reused for the trims below.
            ls_str = spOReports.PurPlanFabRptRetrive(CInt(lngIpono), "Edit").OuterXml
            xmlDocRetriv1 = New System.Xml.XmlDocument
            xmlDocRetriv1.LoadXml(ls_str)
            RsRep = modCommon.cnvtToDs(xmlDocRetriv1)
            If RsRep.Tables.Count > 0 Then
                ' Rows(0) throws on a table with no rows, so an empty fabric result skips the
                ' trims section and the file, and the Catch shows the error instead.
                DrFff = RsRep.Tables(0).Rows(0)
                strFbody = strFbody & "<TR bordercolordark=White  bordercolorlight=Gray>"
                ' Items 0 to 7 of CLBfabric are single columns given rowspan 2, so each fills both
                ' header rows on its own.
                If CLBfabric.GetItemChecked(0) Then
                    strFbody = strFbody & " <TD rowspan = 2 Align = Center Width = 150><Font size = 2 >Design / Color </Font></TD>"
                    ScanCfa = ScanCfa + 1
                End If
                If CLBfabric.GetItemChecked(1) Then
                    strFbody = strFbody & " <TD rowspan = 2 Align = Center Width = 150 ><Font size = 2 >CntCns  </Font></TD>"
                    ScanCfa = ScanCfa + 1
                End If
                If CLBfabric.GetItemChecked(2) Then
                    strFbody = strFbody & " <TD rowspan = 2 Align = Center Width = 150><Font size = 2 >Width  </Font></TD>"
                    ScanCfa = ScanCfa + 1
                End If
                If CLBfabric.GetItemChecked(3) Then
                    strFbody = strFbody & " <TD rowspan = 2  Align = Center Width = 150><Font size = 2 >Reference </Font></TD>"
                    ScanCfa = ScanCfa + 1
                End If
                If CLBfabric.GetItemChecked(4) Then
                    strFbody = strFbody & " <TD  rowspan = 2 Align = Center Width = 150><Font size = 2 >Estimate Qty </Font></TD>"
                    ScanCfa = ScanCfa + 1
                End If
                If CLBfabric.GetItemChecked(5) Then
                    strFbody = strFbody & " <TD  rowspan = 2 Align = Center Width = 150><Font size = 2 >Requisition Made Date  </Font></TD>"
                    ScanCfa = ScanCfa + 1
                End If
                If CLBfabric.GetItemChecked(6) Then
                    strFbody = strFbody & " <TD  rowspan = 2 Align = Center Width = 75><Font size = 2 >Request Received Dt  </Font></TD>"
                    ScanCfa = ScanCfa + 1
                End If
                If CLBfabric.GetItemChecked(7) Then
                    strFbody = strFbody & " <TD  rowspan = 2 Align = Center Width = 75><Font size = 2 >Required Delivery Dt     </Font></TD>"
                    ScanCfa = ScanCfa + 1
                End If
                ' Item 8 turns on the Po Plan group. Its sub-captions from CLBFpoPlan go into
                ' strFhead for the second header row, and ScanColFpo counts them: with items 0 and
                ' 2 checked the count is 2, the caption spans two columns, and the second row
                ' reads Po Date, Bulk Date.
                If CLBfabric.GetItemChecked(8) Then
                    If CLBFpoPlan.GetItemChecked(0) Then
                        strFhead = strFhead & " <TD  Align = Center Width = 75><Font size = 2 >Po Date  </Font></TD>"
                        ScanColFpo = ScanColFpo + 1
                    End If
                    If CLBFpoPlan.GetItemChecked(1) Then
                        strFhead = strFhead & " <TD  Align = Center Width = 75><Font size = 2 >First Pcs Date  </Font></TD>"
                        ScanColFpo = ScanColFpo + 1
                    End If
                    If CLBFpoPlan.GetItemChecked(2) Then
                        strFhead = strFhead & " <TD  Align = Center Width = 75><Font size = 2 >Bulk Date  </Font></TD>"
                        ScanColFpo = ScanColFpo + 1
                    End If
                End If
                ' Outside PPS the Po Plan caption is written here, and items 9 to 13 are never
                ' read, matching the row loop where those cells are also PPS-only.
                If ReportTag <> "PPS" AndAlso CLBfabric.GetItemChecked(8) Then
                    strFbody = strFbody & "<TD Width=80 border = 1 align = Center Colspan = " & ScanColFpo.ToString & "><Font   face=verdana Color=black size=0.1cm align = center><B><Center>Po Plan</Center></B></TD>"
                End If
                ' In PPS mode the Po Plan caption is written inside this block instead, so it is
                ' followed by the Actual group and then the single columns 10 to 13, the same
                ' order the data cells use.
                If ReportTag = "PPS" Then
                    If CLBfabric.GetItemChecked(9) Then
                        ' Actual sub-captions from CLBfActual are appended after any plan
                        ' sub-captions in strFhead, so the second header row lists plan dates
                        ' first and actual dates after them, as each data row does.
                        If CLBfActual.GetItemChecked(0) Then
                            strFhead = strFhead & " <TD Align = Center Width = 75><B><Font size = 2 >Actual Po Date  </Font></TD>"
                            ScanColAct = ScanColAct + 1
                        End If
                        If CLBfActual.GetItemChecked(1) Then
                            strFhead = strFhead & " <TD  Align = Center Width = 75><B><Font size = 2 >Actual First Pcs Date  </Font></TD>"
                            ScanColAct = ScanColAct + 1
                        End If
                        If CLBfActual.GetItemChecked(2) Then
                            strFhead = strFhead & " <TD Align = Center Width = 75><B><Font size = 2 >Actual Bulk Date  </Font></TD>"
                            ScanColAct = ScanColAct + 1
                        End If
                    End If
                    If CLBfabric.GetItemChecked(8) Or CLBfabric.GetItemChecked(9) Then
                        If CLBfabric.GetItemChecked(8) Then
                            strFbody = strFbody & "<TD Width=80 border = 1 align = Center Colspan = " & ScanColFpo.ToString & "><Font   face=verdana Color=black size=0.1cm align = center><B><Center>Po Plan</Center></B></TD>"
                        End If

                        If Trim(ReportTag) = "PPS" Then
                            If CLBfabric.GetItemChecked(9) Then
                                ' The Actual caption spans ScanColAct columns; with only Actual
                                ' Bulk Date checked it spans one.
                                strFbody = strFbody & "<TD Width=80 align = Center Colspan = " & ScanColAct.ToString & "><Font   face=verdana Color=black size=0.1cm ><B><Center>Actual</Center></B></TD>"
                            End If
                        End If
                    End If
                    ' Items 10 to 13 are single rowspan-2 columns placed after both groups.
                    If CLBfabric.GetItemChecked(10) Then
                        strFbody = strFbody & " <TD rowspan = 2 Align = Center Width = 75><B><Font size = 2 > Po Delivery Date</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(11) Then
                        strFbody = strFbody & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 >Po Qty  </Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(12) Then
                        strFbody = strFbody & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 >Received  </Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(13) Then
                        strFbody = strFbody & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 >Bal Received  </Font></TD>"
                    End If
                End If
                ' The first header row is closed here. If any sub-captions were collected, a
                ' second row carrying them is appended after it; otherwise the header stays a
                ' single row.
                strFbody = strFbody & "</TR>"
                If Len(Trim(strFhead)) > 0 Then
                    strFhead = strFbody & "<TR bordercolordark=White  bordercolorlight=Gray>" & strFhead & "</tr>"
                Else
                    strFhead = strFbody
                End If
                ' The fabric section follows the order header: a title, then a 950-wide table
                ' whose first rows are the assembled header.
                strsql = strsql & "<BR>"
                strsql = strsql & "<center><font face ='Courier New' size=2><b>Fabric Planning</b></font></center>"
                strsql = strsql & "<table border=1 CellSpacing  = 0 width =950 bordercolordark=white bordercolorlight=gray>"
                strsql = strsql & strFhead
                DrFff = Nothing
                ' Each data row opens a TR and emits one cell per checked item, in exactly the
                ' header's order.
                For m = 0 To RsRep.Tables(0).Rows.Count - 1
                    Dim DrFff1 As DataRow
                    DrFff1 = RsRep.Tables(0).Rows(m)
                    strsql = strsql & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    If CLBfabric.GetItemChecked(0) Then
                        ' Text columns are cut to 20 characters. The trailing &nbsp; keeps a cell
                        ' non-empty when the value is blank, so its border still draws.
                        strsql = strsql & "<TD><Font size = 2 >" & Strings.Left(Trim(DrFff1.Item("Color")), 20) & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(1) Then
                        strsql = strsql & "<TD><Font size = 2 >" & Strings.Left(Trim(DrFff1.Item("Counts")), 20) & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(2) Then
                        strsql = strsql & "<TD><Font size = 2 >" & Strings.Left(Trim(DrFff1.Item("Width")), 20) & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(3) Then
                        strsql = strsql & "<TD><Font size = 2 >" & Strings.Left(Trim(DrFff1.Item("Reference")), 20) & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(4) Then
                        ' Quantities go through Val and Format "#0.00": "12.5" prints 12.50, and
                        ' text that Val cannot read as a number prints 0.00.
                        strsql = strsql & "<TD Align  =  Right><Font size = 2 >" & Format(Val(DrFff1.Item("Estimate")), "#0.00") & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(5) Then
                        ' The requisition date is printed as returned, without the 1900 check
                        ' applied to the date columns that follow.
                        strsql = strsql & "<TD Align  =  Right><Font size = 2 >" & Trim(DrFff1.Item("RequestMadeDt")) & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(6) Then
                        ' A date equal to "01/01/1900" after trimming is treated as no date and
                        ' printed blank; any other value is printed as returned.
                        strsql = strsql & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(DrFff1.Item("PoDeptRcdDt")) = "01/01/1900", "", Trim(DrFff1.Item("PoDeptRcdDt"))) & " &nbsp;</Font></TD>"
                    End If
                    If CLBfabric.GetItemChecked(7) Then
                        strsql = strsql & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(DrFff1.Item("SpecReqDt")) = "01/01/1900", "", Trim(DrFff1.Item("SpecReqDt"))) & " &nbsp;</Font></TD>"
                    End If
                    ' Plan cells follow the plan sub-caption order, Po Date, First Pcs Date, Bulk
                    ' Date, each shown only if its CLBFpoPlan item is checked.
                    If CLBfabric.GetItemChecked(8) Then
                        If CLBFpoPlan.GetItemChecked(0) Then
                            strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("PlanPoDt")) = "01/01/1900", "", Trim(DrFff1.Item("PlanPoDt"))) & " &nbsp;</Font></TD>"

                        End If
                        If CLBFpoPlan.GetItemChecked(1) Then
                            strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("PlanFstRecDt")) = "01/01/1900", "", Trim(DrFff1.Item("PlanFstRecDt"))) & " &nbsp;</Font></TD>"

                        End If
                        If CLBFpoPlan.GetItemChecked(2) Then
                            strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("PlanSndRecDt")) = "01/01/1900", "", Trim(DrFff1.Item("PlanSndRecDt"))) & " &nbsp;</Font></TD>"
                        End If
                    End If
                    ' Actual dates and items 10 to 13 are emitted only in PPS mode, mirroring the
                    ' header block, so non-PPS rows end with the plan dates.
                    If Trim(ReportTag) = "PPS" Then
                        If CLBfabric.GetItemChecked(9) Then
                            If CLBfActual.GetItemChecked(0) Then
                                strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("ActPoDt")) = "01/01/1900", "", Trim(DrFff1.Item("ActPoDt"))) & " &nbsp;</Font></TD>"
                            End If

                            If CLBfActual.GetItemChecked(1) Then
                                strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("ActFstRecDt")) = "01/01/1900", "", Trim(DrFff1.Item("ActFstRecDt"))) & " &nbsp;</Font></TD>"
                            End If

                            If CLBfActual.GetItemChecked(2) Then
                                strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("ActSndRecDt")) = "01/01/1900", "", Trim(DrFff1.Item("ActSndRecDt"))) & " &nbsp;</Font></TD>"
                            End If
                        End If
                        If CLBfabric.GetItemChecked(10) Then
                            strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("ActReqDelDt")) = "01/01/1900", "", Trim(DrFff1.Item("ActReqDelDt"))) & " &nbsp;</Font></TD>"
                        End If
                        If CLBfabric.GetItemChecked(11) Then
                            strsql = strsql & "<TD Align  =  Right><Font size = 2 >" & Format(Val(DrFff1.Item("Ordered")), "#0.00") & " &nbsp;</Font></TD>"
                        End If
                        If CLBfabric.GetItemChecked(12) Then
                            strsql = strsql & "<TD Align  =  Right><Font size = 2 >" & Format(Val(DrFff1.Item("Received")), "#0.00") & " &nbsp;</Font></TD>"
                        End If
                        If CLBfabric.GetItemChecked(13) Then
                            strsql = strsql & "<TD Align  =  Right><Font size = 2 >" & Format(Val(DrFff1.Item("BalReceived")), "#0.00") & " &nbsp;</Font></TD>"
                        End If
                    End If
                    strsql = strsql & "</TR>"
                    DrFff1 = Nothing
                Next
                ' Closes the fabric table; when the result holds no table at all, no fabric
                ' section is written.
                strsql = strsql & "</Table>"
            End If
            ls_str = Nothing
            RsRep = New DataSet
            ' Trims repeat the fabric steps with their own lists: CLBTrim for the main columns,
            ' CLBTpoPlan for plan sub-columns and CLBTactual for actual sub-columns, with strbody
            ' and arrutrim in place of strFbody and strFhead.
            ls_str = spOReports.PurPlanTrimRptRetrive(CInt(lngIpono), "Edit").OuterXml
            ' LoadXml replaces the content of the document created for the fabric data.
            xmlDocRetriv1.LoadXml(ls_str)
            RsRep = modCommon.cnvtToDs(xmlDocRetriv1)
            If RsRep.Tables.Count > 0 Then
                ' As with fabric, an empty trims table makes Rows(0) throw, so neither the file
                ' nor the viewer is produced.
                DrFff = RsRep.Tables(0).Rows(0)
                strbody = strbody & "<TR bordercolordark=White  bordercolorlight=Gray>"
                If CLBTrim.GetItemChecked(0) Then
                    strbody = strbody & " <TD rowspan = 2 Align = Center Width = 150><Font size = 2 >ItemType / Desc </Font></TD>"
                    ScanColTrims = ScanColTrims + 1
                End If
                If CLBTrim.GetItemChecked(1) Then
                    strbody = strbody & " <TD rowspan = 2  Align = Center Width = 150 ><Font size = 2 >ItStyle  </Font></TD>"
                    ScanColTrims = ScanColTrims + 1
                End If
                If CLBTrim.GetItemChecked(2) Then
                    strbody = strbody & " <TD rowspan = 2  Align = Center Width = 150><Font size = 2 >ItColor  </Font></TD>"
                    ScanColTrims = ScanColTrims + 1
                End If
                If CLBTrim.GetItemChecked(3) Then
                    strbody = strbody & " <TD rowspan = 2  Align = Center Width = 150><Font size = 2 >ItSize </Font></TD>"
                    ScanColTrims = ScanColTrims + 1
                End If
                If CLBTrim.GetItemChecked(4) Then
                    strbody = strbody & " <TD rowspan = 2  Align = Center Width = 150><Font size = 2 >Estimate </Font></TD>"
                    ScanColTrims = ScanColTrims + 1
                End If
                If CLBTrim.GetItemChecked(5) Then
                    strbody = strbody & " <TD rowspan = 2  Align = Center Width = 75><Font size = 2 >Requisition Made Dt  </Font></TD>"
                    ScanColTrims = ScanColTrims + 1
                End If
                If CLBTrim.GetItemChecked(6) Then
                    strbody = strbody & " <TD rowspan = 2  Align = Center Width = 75><Font size = 2 >Request Received Dt  </Font></TD>"
                    ScanColTrims = ScanColTrims + 1
                End If
                If CLBTrim.GetItemChecked(7) Then
                    strbody = strbody & " <TD rowspan = 2  Align = Center Width = 75><Font size = 2 >Required Delivery Dt     </Font></TD>"
                    ScanColTrims = ScanColTrims + 1
                End If
                ' Item 8 of CLBTrim gates the plan sub-captions, and ScanCPlan counts them for the
                ' Po Plan colspan.
                If CLBTrim.GetItemChecked(8) Then
                    If CLBTpoPlan.GetItemChecked(0) Then
                        arrutrim = arrutrim & " <TD Align = Center Width = 75><Font size = 2 >Po Date  </Font></TD>"
                        ScanCPlan = ScanCPlan + 1
                    End If
                    If CLBTpoPlan.GetItemChecked(1) Then
                        arrutrim = arrutrim & " <TD Align = Center Width = 75><Font size = 2 >First Pcs Date  </Font></TD>"
                        ScanCPlan = ScanCPlan + 1
                    End If
                    If CLBTpoPlan.GetItemChecked(2) Then
                        arrutrim = arrutrim & " <TD Align = Center Width = 75><Font size = 2 >Bulk Date  </Font></TD>"
                        ScanCPlan = ScanCPlan + 1
                    End If
                End If
                ' Non-PPS trims get the Po Plan caption here; PPS trims get it below, just before
                ' the Actual caption.
                If ReportTag <> "PPS" AndAlso CLBTrim.GetItemChecked(8) Then
                    strbody = strbody & "<TD Width=80 border = 1 align = Center Colspan = " & ScanCPlan.ToString & "><Font   face=verdana Color=black size=0.1cm align = center><B><Center>Po Plan</Center></B></TD>"
                End If
                If ReportTag = "PPS" Then
                    If CLBTrim.GetItemChecked(9) Then
                        ' Actual trim sub-captions follow the plan ones in arrutrim, and
                        ' ScanTrimAct sets the Actual colspan.
                        If CLBTactual.GetItemChecked(0) Then
                            arrutrim = arrutrim & " <TD Align = Center Width = 75><B><Font size = 2 >Actual Po Date  </Font></TD>"
                            ScanTrimAct = ScanTrimAct + 1
                        End If
                        If CLBTactual.GetItemChecked(1) Then
                            arrutrim = arrutrim & " <TD Align = Center Width = 75><B><Font size = 2 >Actual First Pcs Date  </Font></TD>"
                            ScanTrimAct = ScanTrimAct + 1
                        End If
                        If CLBTactual.GetItemChecked(2) Then
                            arrutrim = arrutrim & " <TD Align = Center Width = 75><B><Font size = 2 >Actual Bulk Date  </Font></TD>"
                            ScanTrimAct = ScanTrimAct + 1
                        End If
                    End If
                    If CLBTrim.GetItemChecked(8) Or CLBTrim.GetItemChecked(9) Then
                        If CLBTrim.GetItemChecked(8) Then
                            strbody = strbody & "<TD Width=80 border = 1 align = Center Colspan = " & ScanCPlan.ToString & "><Font   face=verdana Color=black size=0.1cm align = center><B><Center>Po Plan</Center></B></TD>"
                        End If

                        If Trim(ReportTag) = "PPS" Then
                            If CLBTrim.GetItemChecked(9) Then
                                strbody = strbody & "<TD Width=80 align = Center Colspan = " & ScanTrimAct.ToString & "><Font   face=verdana Color=black size=0.1cm ><B><Center>Actual</Center></B></TD>"
                            End If
                        End If
                    End If
                    If CLBTrim.GetItemChecked(10) Then
                        strbody = strbody & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 > Po Delivery Date</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(11) Then
                        strbody = strbody & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 >Po Qty  </Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(12) Then
                        strbody = strbody & " <TD  rowspan = 2 Align = Center Width = 75><B><Font size = 2 >Received  </Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(13) Then
                        strbody = strbody & " <TD rowspan = 2  Align = Center Width = 75><B><Font size = 2 >Bal Received  </Font></TD>"
                    End If
                End If
                ' Closes the first trims header row and appends the sub-caption row only when
                ' arrutrim collected captions.
                strbody = strbody & "</TR>"
                If Len(Trim(arrutrim)) > 0 Then
                    arrutrim = strbody & "<TR bordercolordark=White  bordercolorlight=Gray>" & arrutrim & "</tr>"
                Else
                    arrutrim = strbody
                End If
                strsql = strsql & "<BR>"
                strsql = strsql & "<center><font face ='Courier New' size=2><b>Trims Planning</b></font></center>"
                strsql = strsql & "<table border=1 CellSpacing  = 0 width =950 bordercolordark=white bordercolorlight=gray>"
                strsql = strsql & arrutrim
                DrFff = Nothing
                ' Each trims row repeats the header order: single columns 0 to 7, plan dates, then
                ' in PPS mode actual dates and columns 10 to 13.
                For m = 0 To RsRep.Tables(0).Rows.Count - 1
                    Dim DrFff1 As DataRow
                    DrFff1 = RsRep.Tables(0).Rows(m)
                    strsql = strsql & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    If CLBTrim.GetItemChecked(0) Then
                        ' Text columns are cut to 20 characters, and &nbsp; keeps blank cells
                        ' bordered.
                        strsql = strsql & "<TD><Font size = 2 >" & Strings.Left(Trim(DrFff1.Item("ItemType")), 20) & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(1) Then
                        strsql = strsql & "<TD><Font size = 2 >" & Strings.Left(Trim(DrFff1.Item("ItStyle")), 20) & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(2) Then
                        strsql = strsql & "<TD><Font size = 2 >" & Strings.Left(Trim(DrFff1.Item("ItColor")), 20) & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(3) Then
                        strsql = strsql & "<TD><Font size = 2 >" & Strings.Left(Trim(DrFff1.Item("ItSize")), 20) & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(4) Then
                        strsql = strsql & "<TD Align  =  Right><Font size = 2 >" & Format(Val(DrFff1.Item("Estimate")), "#0.00") & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(5) Then
                        strsql = strsql & "<TD Align  =  Right><Font size = 2 >" & Trim(DrFff1.Item("RequestMadeDt")) & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(6) Then
                        ' Same blanking of "01/01/1900" as in the fabric table.
                        strsql = strsql & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(DrFff1.Item("PoDeptRcdDt")) = "01/01/1900", "", Trim(DrFff1.Item("PoDeptRcdDt"))) & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(7) Then
                        strsql = strsql & " <TD Align = Center Width = 75><Font size = 2 >" & IIf(Trim(DrFff1.Item("SpecReqDt")) = "01/01/1900", "", Trim(DrFff1.Item("SpecReqDt"))) & " &nbsp;</Font></TD>"
                    End If
                    If CLBTrim.GetItemChecked(8) Then
                        If CLBTpoPlan.GetItemChecked(0) Then
                            strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("PlanPoDt")) = "01/01/1900", "", Trim(DrFff1.Item("PlanPoDt"))) & " &nbsp;</Font></TD>"
                        End If

                        If CLBTpoPlan.GetItemChecked(1) Then
                            strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("PlanFstRecDt")) = "01/01/1900", "", Trim(DrFff1.Item("PlanFstRecDt"))) & " &nbsp;</Font></TD>"
                        End If

                        If CLBTpoPlan.GetItemChecked(2) Then
                            strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("PlanSndRecDt")) = "01/01/1900", "", Trim(DrFff1.Item("PlanSndRecDt"))) & " &nbsp;</Font></TD>"
                        End If
                    End If

                    ' PPS-only cells, matching the PPS-only part of the trims header.
                    If Trim(ReportTag) = "PPS" Then
                        If CLBTrim.GetItemChecked(9) Then
                            If CLBTactual.GetItemChecked(0) Then
                                strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("ActPoDt")) = "01/01/1900", "", Trim(DrFff1.Item("ActPoDt"))) & " &nbsp;</Font></TD>"
                            End If

                            If CLBTactual.GetItemChecked(1) Then
                                strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("ActFstRecDt")) = "01/01/1900", "", Trim(DrFff1.Item("ActFstRecDt"))) & " &nbsp;</Font></TD>"
                            End If

                            If CLBTactual.GetItemChecked(2) Then
                                strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("ActSndRecDt")) = "01/01/1900", "", Trim(DrFff1.Item("ActSndRecDt"))) & " &nbsp;</Font></TD>"
                            End If
                        End If
                        If CLBTrim.GetItemChecked(10) Then
                            strsql = strsql & "<TD><Font size = 2 >" & IIf(Trim(DrFff1.Item("ActReqDelDt")) = "01/01/1900", "", Trim(DrFff1.Item("ActReqDelDt"))) & " &nbsp;</Font></TD>"
                        End If
                        If CLBTrim.GetItemChecked(11) Then
                            strsql = strsql & "<TD Align  =  Right><Font size = 2 >" & Format(Val(DrFff1.Item("Ordered")), "#0.00") & " &nbsp;</Font></TD>"
                        End If
                        If CLBTrim.GetItemChecked(12) Then
                            strsql = strsql & "<TD Align  =  Right><Font size = 2 >" & Format(Val(DrFff1.Item("Received")), "#0.00") & " &nbsp;</Font></TD>"
                        End If
                        If CLBTrim.GetItemChecked(13) Then
                            strsql = strsql & "<TD Align  =  Right><Font size = 2 >" & Format(Val(DrFff1.Item("BalReceived")), "#0.00") & " &nbsp;</Font></TD>"
                        End If
                    End If
                    strsql = strsql & "</TR>"
                    DrFff1 = Nothing
                Next
                ' Closes the trims table; as with fabric, no table in the result means no trims
                ' section.
                strsql = strsql & "</Table>"
            End If
            strsql = strsql + "</Body></Center></Html>"
            ' Dir returns an empty string when the file is missing, so Len is zero and Kill is
            ' skipped; otherwise the previous report is deleted. Every run uses this one fixed
            ' path, so each report replaces the last.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If

            ' FileMode.Create creates the file or truncates an existing one; StreamWriter writes
            ' with its default UTF-8 encoding, and closing the writer also closes the FileStream.
            Dim FS As FileStream = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", System.IO.FileMode.Create)
            Dim strWriter As StreamWriter = New StreamWriter(FS)
            strWriter.Write(strsql)
            strWriter.Close()
            FS.Close()
            ' A new viewer form opens, non-modally, on every call, each one showing the same file
            ' path.
            Dim frmReport As New frmReports
            frmReport.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frmReport.Show()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Gr Stock Reports")
        End Try
    End Sub
End Class
