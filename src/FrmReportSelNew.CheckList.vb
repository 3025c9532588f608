' Builds a material check list for one order as an HTML page and shows it in a report window.
' CheckList builds a filter from its arguments and runs three SQL queries in turn through
' WovenService.ExecuteQuery: order header, fabric status and trim status. Each XML result is
' converted with GetDataSet, and each query adds one section of HTML to a single string. The
' string is written once to Report.html under the common application data path, and a new
' frmReports window then loads that file. Rep_Validation checks the form's inputs and returns True
' only when the selection needed by the current report mode is present.
Imports System.IO

Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

#Region "Code for Regular Check List"


    ''' <summary>
    ''' strCompany, StrBuyer, StrIpO and Strstyle add a filter to the header query only when they
    ''' are non-empty or non-zero. strOrder always filters the header and is the only key of the
    ''' fabric and trim queries. Sections are emitted in a fixed order: header table, Fabric Status,
    ''' Trim Status.
    ''' </summary>
    Public Sub CheckList(ByVal strCompany As String, ByVal StrBuyer As String, ByVal StrIpO As Long, ByVal strOrder As String, ByVal Strstyle As String, ByVal lngOrderId As Long, ByVal StrGarment As String)
        Dim strCriteria As String
        Dim sqlstr As String
        Dim ds As New DataSet
        Dim strFab, strTrim, sqlstrSI As String
        Dim fs As FileStream
        Dim v As Integer
        Dim FrmReport As frmReports
        Dim sw As StreamWriter
        Dim M As Long, N As Long
        Dim strsqlhdr As String
        Dim strxml As String
        Dim objWoven As WovenServ.WovenService
        Dim objHdr, objDtl2, objDtl1 As DataRow
        Dim doc As New Xml.XmlDocument
        ds = New DataSet
        ' Every fragment below starts with And, so any combination of them can follow the header
        ' query's where 1=1.
        strCriteria = ""


        If Not (strCompany.Length = 0) Then
            ' Val keeps only the leading number, so a company id of "5" yields " And O.CompanyId =
            ' 5 ". An empty string skips this filter entirely.
            strCriteria = strCriteria & " And O.CompanyId = " & Val(strCompany) & " "
        End If
        If Not (StrBuyer.Length = 0) Then
            strCriteria = strCriteria & "  And B.BuyerId  = " & Val(StrBuyer) & " "
        End If
        If Not (StrIpO = 0) Then
            ' StrIpO is a Long, and zero means no IPO filter. Val(CStr(...)) turns it back into
            ' the same number in the SQL text.
            strCriteria = strCriteria & "  and O.IpoNo = " & Val(CStr(StrIpO)) & " "
        End If
        If Not (Strstyle.Length = 0) Then
            ' Style is compared as quoted text, so embedded single quotes are doubled and
            ' surrounding spaces trimmed: Men's Tee becomes 'Men''s Tee'.
            strCriteria = strCriteria & "  And O.Style  = '" & Replace(Trim(Strstyle), "'", "''") & "'  "
        End If
        ' Added unconditionally. An empty strOrder gives Val 0, so the header query then looks for
        ' OrderId = 0.
        strCriteria = strCriteria & "  and O.OrderId = " & Val(strOrder) & "  "
        ' Distinct collapses the repeats produced by joining tblFabSpec on OrderId. Because that
        ' join is inner, an order with no fabric spec row returns no header row. Dates use SQL
        ' Server style 103 (dd/mm/yyyy), and IpoNoDate joins the IPO number and date with a slash.
        strsqlhdr = " select Distinct(O.OrderNo) as OrderNo ,C.Company as Company,B.Buyer as Buyer,O.Style as Style ,G.Garment as Garment, convert(varchar(18),O.Ipono)+'/'+Convert(varchar(10),IpoDt,103) as IpoNoDate, " & _
            " S.Season as Season,convert(varchar(10),O.OrderDt,103) as OrderDt,O.Qty as Qty,convert(varchar(10),ShipDt,103) as ShipDT " & _
            " from tblOrderHdr H,tblOrderDtl O, tblFabSpec F,tblSeasonMst S, " & _
        " tblCompanyMst  C, tblBuyerMst B,tblGarmentMst G " & _
        " where 1=1 " & strCriteria & " and O.OrderId = F.OrderId " & _
        " and O.CompanyId  = C.CompanyId " & _
        " and B.BuyerId  = O.BuyerId " & _
        " and H.IpoNo = O.IpoNo " & _
        " and S.SeasonId  = O.SeasonId " & _
        " and G.GarmentId  =  O.GarmentId"

        ' Gives one output row per fabric spec joined to its issue detail through SpNo. Spec rows
        ' without a tblbomIssueDtl row are left out, and a spec with several issue rows appears
        ' once per issue row. Color pairs the master and spec colors as master/spec, and rows come
        ' back in SpNo order.
        strFab = "Select T.ItemType as ItemType,C.Content as Content,W.itemtype as Weaven,F.Reference as Reference, Co.Cntcns as CntCns,F.Width as Width," & _
        "convert(varchar(50),F.Color)+'/'+ convert(varchar(50),S.Color) as Color,S.Estimate as Estimated,S.Ordered as Ordered,S.Received as Received, " & _
        " S.QcPass as QcPass, S.Ret as Ret, S.Issued as Issued,S.UnitRetQty, S.Rejected as Rejected, F.Unit as Units, " & _
        " F.ItemCode as ItemCode, F.UserCode as UsedCode, isnull(S.UsedBy,'') as UsedBy,BI.nQty " & _
        "from tblTypeMst T,tblFabricMst F, tblTypeMst W,tblFabSpec S, tblCountMst Co, tblContentMst C,tblbomIssueDtl BI  " & _
        " where F.CountId = Co.CountId And C.ContentId = F.ContentId " & _
        " and F.TypeId = T.TypeId and W.TypeId = F.WeavenId and BI.SpNo=S.SpNo and F.FabId  = S.FabId  and orderId = " & Val(strOrder) & " Order by S.SpNo"


        ' Same shape as the fabric query, but over tblTrimSpec and tblTrimMst. ItemType, Content,
        ' ItSize and ItColor each pair two values with a slash, and null Unit and UsedBy values
        ' become empty strings.
        strTrim = "select convert(varchar(100),T.ItemType) + '/' + Convert(varchar(100),M.ItemDesc) as ItemType,convert(varchar(50),C.Content)+'/'+convert(varchar(50),M.ItStyle) as Content, " & _
            "Convert(varchar(50),ASize)+'/'+Convert(varchar(50),ItSize) as ItSize, convert(Varchar(50),Color)+'/'+convert(varchar(50),M.ITColor) as ItColor,S.Estimate as Estimate, " & _
            "S.Ordered as Ordered, S.Received as Received, S.QcPass as QCPass, S.RetQty as RetQty, S.Reject as Reject, S.Issued as Issued,S.UnitRetQty, " & _
            "isnull(S.Unit,'') as Units,isnull(S.UsedBy,'') as UsedBy,BI.nQty from tblTrimSpec S,tblTrimMst M,tblTypeMst T,tblContentMst C, tblbomIssueDtl BI " & _
            "  where S.TrimId = M.TrimId and M.TypeId = T.TypeId and C.ContentId = M.ContentId and BI.SpNo=S.SpNo and OrderId = " & Val(strOrder) & " Order by S.SpNo"

        Try

            strxml = Nothing
            '------------Query for the OrderNO -----------------
            objWoven = New WovenServ.WovenService
            ds = New DataSet

            ' ExecuteQuery returns an XML node, and its OuterXml text is what GetDataSet turns
            ' back into a DataSet. The same two steps are repeated for the fabric and trim
            ' queries.
            strxml = objWoven.ExecuteQuery(Trim(strsqlhdr)).OuterXml
            ds = GetDataSet(strxml, "")

            '----------------------------------------------------

            fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            ' The page is built up in sqlstr and written in a single call near the end. The file
            ' is opened with FileMode.Create before any section is built, so the catch block can
            ' close it if a later step fails.
            sw = New StreamWriter(fs)
            sqlstr = "<HTML> <Boby>"
            sqlstr = sqlstr & "<center><Font face ='Courier New' size=4><b>Material Check List Report</b></font></center><BR>"

            ' If the result has no table, the whole header block is skipped; the fabric and trim
            ' sections still follow.
            If ds.Tables.Count <> 0 Then
                ' Only the first row is read, since the OrderId filter targets a single order.
                objHdr = ds.Tables(0).Rows(0)
                ' Text cells end with &nbsp; so an empty value still draws a bordered cell. The
                ' numeric cells are written without it.
                sqlstr = sqlstr & "<Table Border = 1 cellspacing=0 width=700>"

                ''Company
                sqlstr = sqlstr & "<TR>" & _
                "<TD><Font size=2> Company</TD>" & _
                "<TD><Font size=2>" & Trim(objHdr("Company")) & "&nbsp;</font></TD>"
                ' ''IPONODATE
                sqlstr = sqlstr & _
                "<TD><Font size=2> IPO No/Date</font></TD>" & _
                "<TD><Font size=2>" & Trim(objHdr("IpoNoDate")) & "&nbsp;</font></TD></TR>"

                ''Buyer
                sqlstr = sqlstr & "<TR>" & _
                "<TD><Font size=2> Buyer</font></TD>" & _
                "<TD><Font size=2>" & Trim(objHdr("Buyer")) & "&nbsp;</font></TD>"
                ' ''season
                sqlstr = sqlstr & "<TD><Font size=2> Season</font></TD>" & _
                "<TD><Font size=2>" & Trim(objHdr("Season")) & "&nbsp;</font></TD></TR>"

                ''----------Order NO----------
                sqlstr = sqlstr & "<TR>" & _
                "<TD><Font size=2> Order No.</font></TD>" & _
                "<TD><Font size=2>" & Trim(objHdr("OrderNo")) & "&nbsp;</font></TD>"
                '---- Order Date----
                sqlstr = sqlstr & "<TD><Font size=2>Order Date</font></TD>" & _
                 "<TD><Font  size=2>" & Trim(objHdr("OrderDt")) & "&nbsp;</font></TD></TR>"

                ''----------------Style------
                sqlstr = sqlstr & "<TR>" & _
                "<TD><Font size=2> Style/Art</font></TD>" & _
                "<TD><Font size=2>" & Trim(objHdr("Style")) & "&nbsp;</font></TD>"
                '-----------Qty----------------
                sqlstr = sqlstr & "<TD><Font size=2> Quantity</font></TD>" & _
                "<TD><Font size=2>" & Val((objHdr("Qty"))) & "&nbsp;</font></TD></TR>"

                '---------------Garment ----------

                sqlstr = sqlstr & "<TR>" & _
                 "<TD><Font size=2> Garment Desc.</font></TD>" & _
                 "<TD><Font size=2>" & Trim(objHdr("Garment")) & "&nbsp;</font></TD>"
                ' '-------------Shipment Date-------------
                sqlstr = sqlstr & "<TD><Font size=2> Ship Date</font></TD>" & _
                 "<TD><Font size=2>" & Trim(objHdr("ShipDT")) & "&nbsp;</font></TD>"
                ' Closes the header grid, which holds two label/value pairs per row.
                sqlstr = sqlstr & "</Table>"
                objHdr = Nothing
            End If

            '----------------------------------------------------------------------------------------------------------------------
            strxml = Nothing
            ' Each section gets a new WovenService and DataSet before its query, so it reads only
            ' its own result.
            objWoven = New WovenServ.WovenService
            ds = New DataSet

            strxml = objWoven.ExecuteQuery(Trim(strFab)).OuterXml
            ds = GetDataSet(strxml, "")

            '----------------------------------------------------------------------------------------------------------------------
            If ds.Tables.Count <> 0 Then
                objDtl2 = ds.Tables(0).Rows(0)
                sqlstr = sqlstr & "<BR>"


                ' Writes the section title, then a 1200-wide table whose heading cells set the
                ' column widths.
                sqlstr = sqlstr & "<center><font face ='Courier New' size=4><b>Fabric Status</b></font></center>"

                sqlstr = sqlstr & "<BR><table Border = 1 cellspacing=0 width = 1200>"
                '-------Headings --
                sqlstr = sqlstr & "<tr>"
                sqlstr = sqlstr & "<td  width=200><Font size = 2>Fabric Type</Font></td>"
                sqlstr = sqlstr & "<td width=200><Font size = 2>Content</Font> </td>"
                sqlstr = sqlstr & "<td width=150><Font size = 2>Fabric Name</Font> </td>"
                sqlstr = sqlstr & "<td width=200><Font size = 2>Reference Position</Font></td>"
                sqlstr = sqlstr & "<td width=450><Font size = 2>Count Construction</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Width</Font> </td>"
                sqlstr = sqlstr & "<td width=300><Font size = 2 >Color/Design</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Estimated</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Ordered</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Received</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Qc Pass</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Returned</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Rejected</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Issued</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>UnitRetQty</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Unit</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Usage</Font> </td>"
                sqlstr = sqlstr & "</tr>"

                '-------------------Heading ends here---------------
                For v = 0 To ds.Tables(0).Rows.Count - 1
                    ' Cells are appended in the same order as the 17 headings above, so adding or
                    ' moving a column means changing both lists. nQty from the issue detail fills
                    ' the Usage column.
                    objDtl1 = ds.Tables(0).Rows(v)
                    sqlstr = sqlstr & "<tr>"
                    '-----------------Item Type from MST------------'
                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("ItemType")) & "&nbsp;</font></Td>"
                    '--------------Content---------------

                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("Content")) & "&nbsp;</font></Td>"
                    ''--------------Weaven---------------
                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("Weaven")) & "&nbsp;</font></Td>"
                    ''--------------Reference---------
                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("Reference")) & "&nbsp;</font></Td>"
                    '---------- Count Construction------------------

                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("CntCns")) & "&nbsp;</font></td>"
                    '---------- width------------------

                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("Width")) & "&nbsp;</font></td>"

                    '-------------------------------Color------------------
                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("Color")) & "&nbsp;</font></td>"
                    '--------------Estimated -------------------------
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("Estimated")) & "</font></td>"
                    '--------------------ordered -------------------------
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("Ordered")) & "</font></td>"

                    '----------------Received-----------------------
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("Received")) & "</font></td>"

                    '----------------Qc Pass -----------------------
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("QcPass")) & "</font></td>"

                    ' Ret is shown under the Returned heading.
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("Ret")) & "</font></td>"

                    '--------------- Reject ----------------
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("Rejected")) & "</font></td>"
                    ''' ''---------------issued-----------------------

                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("Issued")) & "</font></td>"
                    ' UnitRetQty sits between Issued and Unit, matching its heading's position.
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("UnitRetQty")) & "</font></td>"

                    '--------------- Units----------------
                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("Units")) & "&nbsp;</font></td>"

                    ' '----------------------Usage-----------------------
                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("nQty")) & "&nbsp;</font></td>"

                    sqlstr = sqlstr & "</tr>"

                    objDtl1 = Nothing
                Next
                ' Ends the fabric table; the trim section is appended directly after it.
                sqlstr = sqlstr & " </Table> "
                objDtl2 = Nothing

            End If


            '-------------------Trim portion ......
            strxml = Nothing
            objWoven = New WovenServ.WovenService
            ds = New DataSet

            strxml = objWoven.ExecuteQuery(Trim(strTrim)).OuterXml
            ' Same query-and-convert pattern as the two earlier sections, now for the trim query.
            ds = GetDataSet(strxml, "")
            '----------------------------- 

            If ds.Tables.Count <> 0 Then
                objDtl2 = ds.Tables(0).Rows(0)
                sqlstr = sqlstr & "<BR>"


                sqlstr = sqlstr & "<center><font face ='Courier New' size=4><b>Trim Status</b></font></center>"

                sqlstr = sqlstr & "<BR><table Border = 1 cellspacing=0 width = 1200>"
                '-------Headings --
                sqlstr = sqlstr & "<tr>"
                sqlstr = sqlstr & "<td width=200><Font size = 2>Type/Desc</Font></td>"
                sqlstr = sqlstr & "<td width=200><Font size = 2>Content/Style</Font> </td>"
                sqlstr = sqlstr & "<td width=150><Font size = 2>IT/GR Size</Font> </td>"
                sqlstr = sqlstr & "<td width=200><Font size = 2>IT/GR Color</Font></td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Estimated</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Ordered</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Received</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Qc Pass</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Returned</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Rejected</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Issued</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>UnitRetQty</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Unit</Font> </td>"
                sqlstr = sqlstr & "<td width=100><Font size = 2>Usage</Font> </td>"
                sqlstr = sqlstr & "</tr>"

                '-------------------Heading ends here---------------
                For v = 0 To ds.Tables(0).Rows.Count - 1
                    ' Each row gets 14 cells in heading order. Estimate, RetQty and Reject are
                    ' this query's names for the columns the fabric query calls Estimated, Ret and
                    ' Rejected.
                    objDtl1 = ds.Tables(0).Rows(v)
                    sqlstr = sqlstr & "<tr>"
                    '-----------------Item Type from MST------------'
                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("ItemType")) & "&nbsp;</font></Td>"
                    '--------------Content---------------

                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("Content")) & "&nbsp;&nbsp;</font></Td>"

                    '-------------------------------Size/Color------------------
                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("ItSize")) & "&nbsp;</font></Td>"
                    ' ItColor holds the garment color and the item color joined by a slash, shown
                    ' under IT/GR Color.
                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("ItColor")) & "&nbsp;</font></Td>"
                    '--------------Estimated -------------------------
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("Estimate")) & "</font></td>"
                    '--------------------ordered -------------------------
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("Ordered")) & "</font></td>"

                    '----------------Received-----------------------
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("Received")) & "</font></td>"

                    '----------------Qc Pass -----------------------
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("QcPass")) & "</font></td>"

                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("RetQty")) & "</font></td>"

                    '--------------- Reject ----------------
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("Reject")) & "</font></td>"
                    ''' ''---------------issued-----------------------

                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("Issued")) & "</font></td>"
                    sqlstr = sqlstr & "<td align = right><font size=1>" & Trim(objDtl1("UnitRetQty")) & "</font></td>"

                    '--------------- Units----------------
                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("Units")) & "&nbsp;</font></td>"

                    ' '----------------------Usage-----------------------
                    sqlstr = sqlstr & "<td><font size=1>" & Trim(objDtl1("nQty")) & "&nbsp;</font></td>"

                    sqlstr = sqlstr & "</tr>"

                    objDtl1 = Nothing
                Next
                sqlstr = sqlstr & " </Table> "
                objDtl2 = Nothing
            End If

            ' Closes the document once all three sections are appended.
            sqlstr = sqlstr & "</Body></Html>"

            ' Nothing reaches the file until here. If an exception occurs earlier, Report.html is
            ' left empty, because FileMode.Create already truncated it.
            sw.Write(sqlstr)
            ' Closing the writer flushes its buffer and also closes fs, so the following fs.Close
            ' has nothing left to do.
            sw.Close()
            fs.Close()


            ' A new frmReports window is created on every call, pointed at the same file path. A
            ' later run therefore overwrites the file an earlier window loaded.
            FrmReport = New frmReports
            FrmReport.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            FrmReport.Show()
            FrmReport.BringToFront()
        Catch ex As Exception
            ' Restores the default cursor and closes whichever of the writer and stream were
            ' opened. It then shows the error text with the form's caption as title, and no report
            ' window appears.
            Cursor = Cursors.Default
            If sw IsNot Nothing Then sw.Close()
            If fs IsNot Nothing Then fs.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try




    End Sub
#End Region

    ''' <summary>
    ''' Returns True only from the Else branch. Each failed check shows a message, moves focus to
    ''' TxtIpono and leaves the default False as the result.
    ''' </summary>
    Private Function Rep_Validation() As Boolean
        ' In OrderReview mode, the IPO number text must be non-zero.
        If Me.Tag = "OrderReview" And Val(TxtIpono.Text) = 0 Then
            MsgBox("Plese Select the IpoNo ", MsgBoxStyle.OkOnly, Me.Text)
            TxtIpono.Focus()
        ElseIf Me.Tag <> "OrderReview" And Val(TxtOrderNo.Tag) = 0 Then
            MsgBox("Plese Select the IpoNo OrderNo, Style", MsgBoxStyle.OkOnly, Me.Text)
            TxtIpono.Focus()
        Else
            Rep_Validation = True
        End If
    End Function
End Class
