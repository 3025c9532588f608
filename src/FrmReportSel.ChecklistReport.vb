' Builds an HTML checklist report for one order and opens it in a report window. CheckList sends
' three SQL texts in turn through WovenService.ExecuteQuery: the order header, then the fabric
' specs, then the trim specs. Each XML reply becomes a DataSet through GetDataSet, and each result
' is appended as a table to one growing string. That string is written once to Report.html under
' the common application data folder, and the file is closed before a frmReports window is pointed
' at it. Rep_Validation separately checks that TxtOrderNo.Tag holds a nonzero number.
Imports System.Windows.Forms.CheckedListBox
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Xml

Partial Public Class FrmReportSel
    Inherits System.Windows.Forms.Form

#Region " Checklist Report "

    ''' <summary>
    ''' Only strCompany, StrBuyer, StrIpO and strOrder go into the SQL, each through Val. Any
    ''' exception in building, writing or showing the report ends in the Catch message box, and in
    ''' that case no report window opens.
    ''' </summary>
    Public Sub CheckList(ByVal strCompany As String, ByVal StrBuyer As String, ByVal StrIpO As Long, ByVal strOrder As String, ByVal Strstyle As String, ByVal lngOrderId As Long, ByVal StrGarment As String)

        Dim StrVal As String
        Dim FabricRs As DataSet
        Dim StrSQL As String
        Dim strQuery As String
        Dim i As Integer
        Dim lngCompanyId As Long
        Dim lngBuyerId As Long
        Dim StrQuantity As String
        Dim strHeader As String
        Dim StrTrimSQL As String
        Dim xmlDoc As New XmlDocument
        FabricRs = New DataSet
        Dim fsTrim As FileStream
        Dim frmReport As frmReports
        Dim sw As StreamWriter
        Dim objWebService As Target.WovenServ.WovenService

        ' Val keeps only the leading number of each id, so " 42" gives 42 and text with no leading
        ' digits gives 0, and only numbers reach the SQL. The inner join to tblFabSpec means an
        ' order shows a header only if it has at least one fabric spec. DISTINCT folds the
        ' repeated rows that join makes, one per spec, back into one.
        strQuery = " select Distinct(O.OrderNo) as OrderNo ,C.Company as Company,B.Buyer as Buyer,O.Style as Style ,G.Garment as Garment, convert(varchar(18),O.Ipono)+'/'+Convert(varchar(10),IpoDt,103) as IpoNoDate, " & _
                    " S.Season as Season,convert(varchar(10),O.OrderDt,103) as OrderDt,O.Qty as Qty,convert(varchar(10),ShipDt,103) as ShipDT " & _
                    " from tblOrderHdr H,tblOrderDtl O, tblFabSpec F,tblSeasonMst S, " & _
                    " tblCompanyMst  C, tblBuyerMst B,tblGarmentMst G " & _
                    " where O.CompanyId = " & Val(strCompany) & " and O.OrderId = F.OrderId and o.OrderId = " & Val(strOrder) & _
                    " and O.CompanyId  = C.CompanyId  and B.BuyerId  = " & Val(StrBuyer) & _
                    " and B.BuyerId  = O.BuyerId  and H.IpoNo = O.IpoNo and O.IpoNo = " & Val(StrIpO) & _
                    " and S.SeasonId  = O.SeasonId  and G.GarmentId  =  O.GarmentId"

        ' Color joins the fabric master color and the spec color with a slash. UsedBy goes through
        ' isnull so the Usage cell gets text. Ordering by S.SpNo makes the table rows follow the
        ' spec number.
        StrSQL = "Select T.ItemType as ItemType,C.Content as Content,W.itemtype as Weaven,F.Reference as Reference, " & _
                 "Co.Cntcns as CntCns,F.Width as Width,convert(varchar(50),F.Color)+'/'+ convert(varchar(50),S.Color) as Color,S.Estimate as Estimated,S.Ordered as Ordered,S.Received as Received, " & _
                 " S.QcPass as QcPass, S.Ret as Ret, S.Issued as Issued,S.UnitRetQty, S.Rejected as Rejected, F.Unit as Units, " & _
                 " F.ItemCode as ItemCode, F.UserCode as UsedCode, isnull(S.UsedBy,'') as UsedBy from tblTypeMst T,tblFabricMst F, tblTypeMst W,tblFabSpec S, tblCountMst Co, tblContentMst C " & _
                 " where F.CountId = Co.CountId And C.ContentId = F.ContentId  and F.TypeId = T.TypeId and W.TypeId = F.WeavenId " & _
                 "and F.FabId  = S.FabId  and orderId = " & Val(strOrder) & " Order by S.SpNo"

        ' The first four columns are pairs joined by a slash (type/description, content/style,
        ' size/item size, color/item color). They match the "Type/Desc", "Content/Style", "IT/GR
        ' Size" and "IT/GR Color" headings built further down.
        StrTrimSQL = "select convert(varchar(100),T.ItemType) + '/' + Convert(varchar(100),M.ItemDesc) as ItemType,convert(varchar(50),C.Content)+'/'+convert(varchar(50),M.ItStyle) as Content, " & _
                 "Convert(varchar(50),ASize)+'/'+Convert(varchar(50),ItSize) as ItSize, " & _
                 "convert(Varchar(50),Color)+'/'+convert(varchar(50),M.ITColor) as ItColor," & _
                 "S.Estimate as Estimate, S.Ordered as Ordered, S.Received as Received, " & _
                 "S.QcPass as QCPass, S.RetQty as RetQty, S.Reject as Reject, S.Issued as Issued,S.UnitRetQty, isnull(S.Unit,'') as Units," & _
                 "isnull(S.UsedBy,'') as UsedBy from tblTrimSpec S," & _
                 "tblTrimMst M,tblTypeMst T,tblContentMst C  where S.TrimId = M.TrimId and M.TypeId = T.TypeId " & _
                 "and C.ContentId = M.ContentId and OrderId = " & Val(strOrder) & " Order by S.SpNo"

        Try
            strHeader = Nothing
            objWebService = New Target.WovenServ.WovenService
            FabricRs = New DataSet
            ' ExecuteQuery returns an XML node, and its OuterXml markup is the text handed to
            ' GetDataSet to build the DataSet read below.
            strHeader = objWebService.ExecuteQuery(Trim(strQuery)).OuterXml
            FabricRs = GetDataSet(strHeader, "")
            ' FileMode.Create truncates an existing file. Because the name is fixed, every run
            ' replaces the previous Report.html.
            fsTrim = New FileStream(Application.CommonAppDataPath & "\" & "Report" & ".html", FileMode.Create)
            sw = New StreamWriter(fsTrim)

            StrVal = "<HTML> <Boby>"
            StrVal = StrVal & "<center><Font face ='Courier New' size=4><b>" & "Check List Report" & "</b></font></center><BR>"
            ' The header table is added only when a table came back. Just the first row is shown,
            ' laid out as two label/value pairs per HTML row.
            If FabricRs.Tables.Count <> 0 Then
                With FabricRs.Tables(0).Rows(0)
                    StrVal = StrVal & "<Table Border = 1 cellspacing=0 width=700 bordercolordark=White  bordercolorlight=Gray>"
                    ' Text values are HTML-encoded so that characters such as < or & in names show
                    ' as written. The trailing &nbsp; keeps an empty cell drawn with its border.
                    StrVal = StrVal & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Company</TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(.Item("Company"))) & "&nbsp;</font></TD>"
                    StrVal = StrVal & "<TD><Font size=2> IPO No/Date</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(.Item("IpoNoDate"))) & "&nbsp;</font></TD></TR>"
                    StrVal = StrVal & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Buyer</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(.Item("Buyer"))) & "&nbsp;</font></TD>"
                    StrVal = StrVal & "<TD><Font size=2> Season</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(.Item("Season"))) & "&nbsp;</font></TD></TR>"
                    StrVal = StrVal & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Order No.</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(.Item("OrderNo"))) & "&nbsp;</font></TD>"
                    StrVal = StrVal & "<TD><Font size=2>Order Date</font></TD><TD><Font  size=2>" & WebUtility.HtmlEncode(Trim(.Item("OrderDt"))) & "&nbsp;</font></TD></TR>"
                    StrVal = StrVal & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Style/Art</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(.Item("Style"))) & "&nbsp;</font></TD>"
                    ' Qty goes through Val instead of HtmlEncode, so it prints as a number.
                    StrVal = StrVal & "<TD><Font size=2> Quantity</font></TD><TD><Font size=2>" & Val(.Item("Qty")) & "&nbsp;</font></TD></TR>"
                    StrVal = StrVal & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Garment Desc.</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(.Item("Garment"))) & "&nbsp;</font></TD>"
                    StrVal = StrVal & "<TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & WebUtility.HtmlEncode(Trim(.Item("ShipDT"))) & "&nbsp;</font></TD>"
                    StrVal = StrVal & "</Table>"
                End With
            End If
            ' Each query gets a fresh service object and DataSet, so nothing from the header
            ' result carries into the fabric section.
            strHeader = Nothing
            objWebService = New Target.WovenServ.WovenService
            FabricRs = New DataSet
            strHeader = objWebService.ExecuteQuery(Trim(StrSQL)).OuterXml
            FabricRs = GetDataSet(strHeader, "")

            If FabricRs.Tables.Count <> 0 Then
                ' Nothing inside reads through this With. Still, indexing Rows(0) needs at least
                ' one row, and an empty table raises an exception that lands in the Catch.
                With FabricRs.Tables(0).Rows(0)
                    StrVal = StrVal & "<BR>"
                    StrVal = StrVal & "<center><font face ='Courier New' size=4><b>" & "Fabric Status" & "</b></font></center>"
                    StrVal = StrVal & "<BR><table Border = 1 cellspacing=0 width = 1200 bordercolordark=White  bordercolorlight=Gray>"
                    StrVal = StrVal & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' The 17 headings here must stay in the same order as the 17 cells written per
                    ' row in the loop below.
                    StrVal = StrVal & "<td  width=200><Font size = 2>Fabric Type</Font></td>"
                    StrVal = StrVal & "<td width=200><Font size = 2>Content</Font> </td>"
                    ' The Weaven column, the weave type name taken from tblTypeMst as W, is the
                    ' one shown under this heading.
                    StrVal = StrVal & "<td width=150><Font size = 2>Fabric Name</Font> </td>"
                    StrVal = StrVal & "<td width=200><Font size = 2>Reference Position</Font></td>"
                    StrVal = StrVal & "<td width=450><Font size = 2>Count Construction</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Width</Font> </td>"
                    StrVal = StrVal & "<td width=300><Font size = 2 >Color/Design</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Estimated</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Ordered</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Received</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Qc Pass</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Returned</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Rejected</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Issued</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>UnitRetQty</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Unit</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Usage</Font> </td>"
                    StrVal = StrVal & "</tr>"
                    ' One HTML row per fabric spec, in SpNo order from the query.
                    For i = 0 To FabricRs.Tables(0).Rows.Count - 1
                        With FabricRs.Tables(0).Rows(i)
                            StrVal = StrVal & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("ItemType"))) & "&nbsp;</font></Td>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Content"))) & "&nbsp;</font></Td>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Weaven"))) & "&nbsp;</font></Td>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Reference"))) & "&nbsp;</font></Td>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("CntCns"))) & "&nbsp;</font></td>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Width"))) & "&nbsp;</font></td>"
                            ' A NULL in either part of the SQL concatenation makes the whole Color
                            ' value NULL, which arrives as DBNull. ToString turns that into empty
                            ' text before Trim.
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Color").ToString())) & "&nbsp;</font></td>"
                            ' The quantity columns are right-aligned so the figures line up, and
                            ' they get no &nbsp; padding.
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Estimated"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Ordered"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Received"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("QcPass"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Ret"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Rejected"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Issued"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("UnitRetQty"))) & "</font></td>"
                            ' Units and Usage are text again, so they get the &nbsp; padding used
                            ' by the other text columns.
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Units"))) & "&nbsp;</font></td>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("UsedBy"))) & "&nbsp;</font></td>"
                            StrVal = StrVal & "</tr>"
                        End With
                    Next
                    StrVal = StrVal & " </Table> "
                End With
            End If

            ' Third round trip, for the trim specs, with the same reset of service, DataSet and
            ' reply text.
            strHeader = Nothing
            objWebService = New Target.WovenServ.WovenService
            FabricRs = New DataSet
            strHeader = objWebService.ExecuteQuery(Trim(StrTrimSQL)).OuterXml
            FabricRs = GetDataSet(strHeader, "")

            If FabricRs.Tables.Count <> 0 Then
                ' As with the fabric section, Rows(0) only guards entry, and the trim table must
                ' hold at least one row.
                With FabricRs.Tables(0).Rows(0)
                    StrVal = StrVal & "<BR>"
                    StrVal = StrVal & "<center><font face ='Courier New' size=4><b>" & "Trim Status" & "</b></font></center>"
                    StrVal = StrVal & "<BR><table Border = 1 cellspacing=0 width = 1200 bordercolordark=White  bordercolorlight=Gray>"
                    StrVal = StrVal & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' The 14 headings here pair one to one with the 14 cells written per trim row.
                    StrVal = StrVal & "<td width=200><Font size = 2>Type/Desc</Font></td>"
                    StrVal = StrVal & "<td width=200><Font size = 2>Content/Style</Font> </td>"
                    StrVal = StrVal & "<td width=150><Font size = 2>IT/GR Size</Font> </td>"
                    StrVal = StrVal & "<td width=200><Font size = 2>IT/GR Color</Font></td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Estimated</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Ordered</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Received</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Qc Pass</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Returned</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Rejected</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Issued</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>UnitRetQty</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Unit</Font> </td>"
                    StrVal = StrVal & "<td width=100><Font size = 2>Usage</Font> </td>"
                    StrVal = StrVal & "</tr>"
                    For i = 0 To FabricRs.Tables(0).Rows.Count - 1
                        With FabricRs.Tables(0).Rows(i)
                            StrVal = StrVal & "<TR bordercolordark=White  bordercolorlight=Gray>"
                            ' The four slash-joined columns use ToString, as Color does, so a NULL
                            ' from the SQL concatenation becomes empty text.
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("ItemType").ToString())) & "&nbsp;</font></Td>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Content").ToString())) & "&nbsp;&nbsp;</font></Td>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("ItSize").ToString())) & "&nbsp;</font></Td>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("ItColor").ToString())) & "&nbsp;</font></Td>"
                            ' The trim quantity names (Estimate, RetQty, Reject) differ from the
                            ' fabric ones and must match the StrTrimSQL aliases. DataRow.Item
                            ' throws ArgumentException for a column name the table lacks.
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Estimate"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Ordered"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Received"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("QcPass"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("RetQty"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Reject"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Issued"))) & "</font></td>"
                            StrVal = StrVal & "<td align = right><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("UnitRetQty"))) & "</font></td>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Units"))) & "&nbsp;</font></td>"
                            StrVal = StrVal & "<td><font size=1>" & WebUtility.HtmlEncode(Trim(.Item("Usedby"))) & "&nbsp;</font></td>"
                            StrVal = StrVal & "</tr>"
                        End With
                    Next
                    StrVal = StrVal & " </Table> "
                End With
            End If
            ' Closes the document opened at the start of StrVal after all three sections have been
            ' appended.
            StrVal = StrVal & "</Body></Html>"
            ' The whole report is written in one call, only after every query has succeeded. A
            ' failure in any query therefore leaves the file empty, because Create already
            ' truncated it.
            sw.Write(StrVal)
            ' Closing the writer and the stream flushes the buffered text, so the window opened
            ' next reads the complete file.
            sw.Close()
            fsTrim.Close()

            frmReport = New frmReports
            ' Same path as the FileStream above, so the window shows the file just written.
            frmReport.WebControl.Navigate2(Application.CommonAppDataPath & "\" & "Report" & ".html")
            frmReport.Show()
            frmReport.BringToFront()

        Catch Exp As Exception
            ' The cursor goes back to the default pointer and the exception text is shown under
            ' the form's caption.
            Cursor = Cursors.Default
            MsgBox(Exp.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
        Finally
            ' These closes matter when an exception skipped the ones in the Try. On the normal
            ' path both are already closed, and closing again has no effect.
            If sw IsNot Nothing Then sw.Close()
            If fsTrim IsNot Nothing Then fsTrim.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when Val(TxtOrderNo.Tag) is nonzero. Otherwise it warns and exits without
    ''' assigning a result, so it returns the Boolean default, False.
    ''' </summary>
    Private Function Rep_Validation() As Boolean
        '-------------------------------------------------------------------------------------
        ' validate
        '-------------------------------------------------------------------------------------
        If Val(TxtOrderNo.Tag) = 0 Then
            MsgBox("Plese Select the IpoNo OrderNo, Style", MsgBoxStyle.OkOnly, Me.Text)
            ' Focus goes to the IPO box, the first of the fields named in the message.
            TxtIpono.Focus()
            Exit Function
        Else
            Rep_Validation = True
        End If
    End Function

#End Region

End Class
