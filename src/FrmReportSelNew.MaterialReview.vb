' Builds a "Material Review Cost Vs Actual" HTML report from a database procedure result and opens
' it in a report viewer form. Win_MaterialReview calls one of two stored procedures through
' WovenService and reparses the returned XML into a DataSet with cnvtToDs. It then names the
' result tables from their paired name tables and appends a header table, an optional fabric table
' and an optional trims table to one string. That string is written to Report.html under the
' common application data folder, which a new frmReports viewer then loads. HtmlText trims and
' HTML-encodes each database value before it goes into the page.
Imports System.Windows.Forms.Control
Imports System.IO
Imports Target.WovenServ

Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

#Region "Report Function"
    ''' <summary>
    ''' blnStylewise picks the data source and the layout. When it is set, the IPO-wise procedure is
    ''' keyed by lngIpono, the header is shorter, and vendors are matched by descriptive fields.
    ''' Otherwise the order procedure is keyed by lngOrderId, and vendors are matched by SpNo.
    ''' </summary>
    Public Sub Win_MaterialReview(ByVal lngOrderId As Long, ByVal lngIpono As Long, ByVal StrStyle As String, Optional ByVal blnStylewise As Boolean = False, Optional ByVal blnIpowise As Boolean = False)
        Dim strColName As String, i As Long
        Dim FabEstTotal As Double, CFabOrderTotal As Double
        ' A zero order id ends the call with no message in both modes, so a style-wise call must
        ' still pass a nonzero lngOrderId even though only lngIpono reaches the procedure.
        If Val(lngOrderId) = 0 Then
            Exit Sub
        End If
        Dim sXml As String, FabDtl() As DataRow, strFabPo As String, strFabVendor As String
        Dim WovenCon As New Target.WovenServ.WovenService, XMLDoc As New System.Xml.XmlDocument
        Dim TrimEstTotal As Double, CTrimOrdTotal As Double
        Dim param() As SqlParameter
        Dim Pram1 As New SqlParameter, Pram2 As New SqlParameter
        Dim ds As DataSet, TrimDtl() As DataRow, strTrimPo As String, strTrimVendor As String
        ds = New DataSet
        ' Both branches send a single Int64 parameter and differ only in the parameter name and
        ' the procedure called; Val turns the Long into a Double before it is stored as the value.
        If blnStylewise = True Then
            Pram1.DbType = WovenServ.DbType.Int64
            Pram1.ParameterName = "@Ipono"
            Pram1.Value = Val(lngIpono)
            param = New SqlParameter(0) {Pram1}
            sXml = WovenCon.FillDatasetFromProcedure("AMaterialReviewIpowise", param).OuterXml
        Else
            Pram1.DbType = WovenServ.DbType.Int64
            Pram1.ParameterName = "@Orderid"
            Pram1.Value = Val(lngOrderId)
            param = New SqlParameter(0) {Pram1}
            sXml = WovenCon.FillDatasetFromProcedure("AMaterialReview", param).OuterXml
        End If
        ' The service result is serialized through OuterXml and parsed again here, so cnvtToDs
        ' always works on a fresh XmlDocument built from the server reply.
        XMLDoc.LoadXml(sXml)
        ds = cnvtToDs(XMLDoc)
        ' A server-side failure comes back as a table named Error whose first row's MEssage column
        ' is shown. This check comes before the table count, so an error reply never reaches the
        ' renaming loop.
        If ds.Tables.Contains("Error") Then
            MsgBox(ds.Tables("Error").Rows(0).Item("MEssage"), MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        If ds.Tables.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        Else
            ' Result tables arrive in pairs: each even-indexed table holds one row whose first
            ' column is the name for the table after it. With four tables, table 0 names table 1
            ' and table 2 names table 3. An odd table count, or a name table with no rows, throws
            ' here, before the Try block below.
            For cnt As Integer = 0 To ds.Tables.Count - 1 Step 2
                ds.Tables(cnt + 1).TableName = ds.Tables(cnt).Rows(0).Item(0)
            Next cnt
        End If

        ' Only the Header table is required; the Fabric, Trim and vendor tables are each optional,
        ' and their sections are skipped or filled with X when they are absent.
        If ds.Tables.Contains("Header") = False Then
            MsgBox("Records(Header) not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dim HTMLReport As String, Fab As DataRow
        Dim CFab As DataRow
        ' Both handles start as Nothing outside the Try, so the Finally block can close whichever
        ' of them was opened before a failure.
        Dim fs As FileStream = Nothing, objStream As StreamWriter = Nothing
        Try
            ' FileMode.Create truncates any earlier Report.html at once, so a failure before the
            ' single Write below leaves an empty file rather than the previous report.
            fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            objStream = New StreamWriter(fs)
            HTMLReport &= "<Html><Body>"
            HTMLReport &= "<center><Font Face='Courier New' size=4><b>Material Review Cost Vs Actual Report</b></font></center><BR>"
            Dim Header As DataRow
            ' Only the first Header row is used; any further header rows are ignored.
            Header = ds.Tables("Header").Rows(0)
            ' The style-wise header shows the IPO number without a date and has no season, order,
            ' art or garment rows. The order header adds those fields, and its IPO cell joins
            ' IpoNo and IpoDt with " - ".
            If blnStylewise = True Then
                HTMLReport &= "<Table width=700 border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white>"
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Company</TD><TD><Font size=2>" & HtmlText(Header.Item("Company")) & "</font></TD>"
                HTMLReport &= "<TD><Font size=2> IPO No/Date</font></TD><TD><Font size=2>" & HtmlText(Header.Item("IpoNo")) & "</font></TD></TR>"
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Buyer</font></TD><TD><Font size=2>" & HtmlText(Header.Item("Buyer")) & "</font></TD>"
                HTMLReport &= "<TD><Font size=2> Style/Art</font></TD><TD><Font size=2>" & HtmlText(Header.Item("Style")) & "</font></TD></TR>"
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Quantity</font></TD><TD><Font size=2>" & HtmlText(Header.Item("Qty")) & "</font></TD>"
                HTMLReport &= "<TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & HtmlText(Header.Item("Shipdt")) & "</font></TD></TR>"
                HTMLReport &= "</Table>"
            Else
                HTMLReport &= "<Table width=700 border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white>"
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Company</TD><TD><Font size=2>" & HtmlText(Header.Item("Company")) & "</font></TD>"
                HTMLReport &= "<TD><Font size=2> IPO No/Date</font></TD><TD><Font size=2>" & HtmlText(Header.Item("IpoNo")) & " - " & HtmlText(Header.Item("IpoDt")) & "</font></TD></TR>"
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Buyer</font></TD><TD><Font size=2>" & HtmlText(Header.Item("Buyer")) & "</font></TD>"
                HTMLReport &= "<TD><Font size=2> Season</font></TD><TD><Font size=2>" & HtmlText(Header.Item("season")) & "</font></TD></TR>"
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Order No.</font></TD><TD><Font size=2>" & HtmlText(Header.Item("Orderno")) & "</font></TD>"
                HTMLReport &= "<TD><Font size=2> Order Date</font></TD><TD><Font size=2>" & HtmlText(Header.Item("OrderDt")) & "</font></TD></TR>"
                ' A blank ArtNo shows the style alone; otherwise " - " and the art number follow
                ' the style.
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Style/Art</font></TD><TD><Font size=2>" & HtmlText(Header.Item("Style")) & IIf(Trim(Header.Item("ArtNo")) = "", "", " - " & HtmlText(Header.Item("ArtNo"))) & "</font></TD>"
                HTMLReport &= "<TD><Font size=2> Quantity</font></TD><TD><Font size=2>" & HtmlText(Header.Item("Qty")) & "</font></TD></TR>"
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2> Garment Desc.</font></TD><TD><Font size=2>" & HtmlText(Header.Item("Garment")) & "</font></TD>"
                HTMLReport &= "<TD><Font size=2> Ship Date</font></TD><TD><Font size=2>" & HtmlText(Header.Item("Shipdt")) & "</font></TD></TR>"
                HTMLReport &= "</Table>"
            End If
            Header = Nothing
            ' The fabric grid has 16 columns: nine descriptive columns, then costing Rate and
            ' Amount, actual Rate and Amount, difference, PoNo and Supplier. The first header row
            ' spans them as 9 blank, 2 Costing, 2 Actual and 3 blank cells.
            If ds.Tables.Contains("Fabric") = True Then
                HTMLReport &= "<BR>"
                HTMLReport &= "<center><font face ='Courier New' size=4><b>Fabric Details</b></font></center>"
                HTMLReport &= "<BR><table border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 800>"
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD colSpan =9 align=Right><font size=1><strong> &nbsp;</Strong></font></TD>"
                HTMLReport &= "<TD colSpan =2 align=center><font size=2><B>  Costing  </B></font></TD>"
                HTMLReport &= "<TD colSpan =2 align=center><font size=2><B>  Actual  </B></font></TD>"
                HTMLReport &= "<TD><font size=2>  &nbsp;  </font></TD>"
                HTMLReport &= "<TD><font size=2>  &nbsp;  </font></TD>"
                HTMLReport &= "<TD><font size=2>  &nbsp;  </font></TD>"
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><Td ><Font size=2>Color/Pattern</Td>"
                HTMLReport &= "<Td align=center><Font  size=2>Fab Type</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Content</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Reference</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Width</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Est Qty</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Ord Qty</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Rec Qty</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Unit</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Rate</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Amount</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Rate</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Amount</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Diff.Amt</Td>"
                HTMLReport &= "<Td ><Font size=2>PoNo</Td>"
                HTMLReport &= "<Td ><Font size=2>Supplier</Td></TR>"
                Dim F As Double, FA As Double
                ' Only the actual total is reset here. FabEstTotal starts from its default of
                ' zero, and both totals are accumulated once per call.
                CFabOrderTotal = 0
                For i = 0 To ds.Tables("Fabric").Rows.Count - 1
                    Fab = ds.Tables("Fabric").Rows.Item(i)
                    HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD><font size=1>" & HtmlText(Fab.Item("Color")) & "&nbsp;</font></TD>"
                    HTMLReport &= "<TD><font size=1>" & HtmlText(Fab.Item("ItemType")) & "&nbsp;</font></TD>"
                    HTMLReport &= "<TD><font size=1>" & HtmlText(Fab.Item("Content")) & "&nbsp;</font></TD>"
                    HTMLReport &= "<TD><font size=1>" & HtmlText(Fab.Item("Weaven")) & "&nbsp;</font></TD>"
                    HTMLReport &= "<TD align=Right><font size=1>" & HtmlText(Fab.Item("Width")) & "&nbsp;</font></TD>"
                    ' Format "#0.00" always prints two decimals with at least one integer digit,
                    ' so 0.5 shows as 0.50 and 1234.567 shows as 1234.57.
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(Fab.Item("Estimated")), "#0.00") & "</font></TD>"
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(Fab.Item("Ordered")), "#0.00") & "</font></TD>"
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(Fab.Item("Recd")), "#0.00") & "</font></TD>"
                    HTMLReport &= "<TD align=Left><font size=1>" & HtmlText(Fab.Item("Unit")) & "&nbsp;</font></TD>"
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(Fab.Item("Cost_Rate")), "#0.00") & "&nbsp;</font></TD>"
                    ' Both amounts use the received quantity, not the estimated or ordered
                    ' quantity. For example, Recd 120 at Cost_Rate 2.50 gives 300.00, at Rate 2.75
                    ' gives 330.00, and the difference column shows -30.00; a negative difference
                    ' means the actual amount exceeds costing.
                    F = Val(Fab.Item("Recd")) * Val(Fab.Item("Cost_Rate"))
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(F), "#0.00") & "&nbsp;</font></TD>"
                    FabEstTotal = FabEstTotal + Val(F)
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(Fab.Item("Rate")), "#0.00") & "</font></TD>"
                    FA = Val(Fab.Item("Recd")) * Val(Fab.Item("Rate"))
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(FA), "#0.00") & "</font></TD>"
                    CFabOrderTotal = CFabOrderTotal + Val(FA)
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(F) - Val(FA), "#0.00") & "</font></TD>"
                    strFabPo = "" : strFabVendor = ""
                    ' In order mode the filter compares SpNo as an unquoted number, so the row's
                    ' SpNo must read as a numeric literal or Select throws. In style-wise mode
                    ' four text fields are compared, with single quotes doubled as the DataTable
                    ' filter syntax requires. The Color filter takes its value from FabColor, not
                    ' from the Color column shown in the row.
                    If ds.Tables.Contains("FabVendor") = True Then
                        If blnStylewise = False Then
                            FabDtl = ds.Tables("FabVendor").Select("SpNo = " & Trim(Fab.Item("SpNo")))
                        Else
                            FabDtl = ds.Tables("FabVendor").Select("FabType = '" & Trim(Fab.Item("ItemType")).ToString.Replace("'", "''") & "' and Content='" & Trim(Fab.Item("Content")).ToString.Replace("'", "''") & "' and WeavenType = '" & Trim(Fab.Item("Weaven")).ToString.Replace("'", "''") & "' and Color='" & Trim(Fab.Item("FabColor")).ToString.Replace("'", "''") & "'")
                        End If
                        If FabDtl.Length > 0 Then
                            ' Several matching vendor rows are joined with commas in Select order,
                            ' and the PO list and supplier list stay aligned by position. For
                            ' example, matches (101, A) and (105, B) give "101,105" and "A,B".
                            For k As Integer = 0 To FabDtl.Length - 1
                                If k > 0 Then
                                    strFabPo &= ","
                                    strFabVendor &= ","
                                End If
                                strFabPo &= FabDtl(k).Item("PoNo")
                                strFabVendor &= FabDtl(k).Item("Vendor")
                            Next
                            HTMLReport &= "<Td ><Font size=1>" & System.Net.WebUtility.HtmlEncode(strFabPo) & "</Td>"
                            HTMLReport &= "<Td ><Font size=1>" & System.Net.WebUtility.HtmlEncode(strFabVendor) & "</Td></TR>"
                        Else
                            ' An X is written in both cells when nothing matches or the vendor
                            ' table is missing, so every row still closes with 16 cells.
                            HTMLReport &= "<Td align = center><Font size=1>X</Td>"
                            HTMLReport &= "<Td align = center><Font size=1>X</Td></TR>"
                        End If
                    Else
                        HTMLReport &= "<Td align = center><Font size=1>X</Td>"
                        HTMLReport &= "<Td align = center><Font size=1>X</Td></TR>"
                    End If
                    Fab = Nothing
                Next
                ' A colSpan of 10 covers the nine descriptive columns plus costing Rate. This puts
                ' the costing total under costing Amount, a blank under actual Rate, the actual
                ' total under actual Amount, and their difference under Diff.Amt, for 16 cells in
                ' all.
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD colSpan =10 align=Right><font size=1><strong> Total &nbsp;</Strong></font></TD>"
                HTMLReport &= "<TD align=Right><font size=1><Strong>" & Format(Val(FabEstTotal), "#0.00") & "</Strong></font></TD>"
                HTMLReport &= "<TD align=Right><font size=1>&nbsp;</font></TD>"
                HTMLReport &= "<TD align=Right><font size=1><Strong>" & Format(Val(CFabOrderTotal), "#0.00") & "</Strong></font></TD>"
                HTMLReport &= "<Td align=Right><font size=1><Strong>" & Format(Val(FabEstTotal) - Val(CFabOrderTotal), "#0.00") & "</td>"
                HTMLReport &= "<TD align=Right><font size=1>&nbsp;</font></TD>"
                HTMLReport &= "<td>&nbsp;</td></TR></Table>"
            End If
            ' The trims grid follows the fabric layout with only six descriptive columns, giving
            ' 13 columns. The actual rate comes from NRate instead of Rate.
            If ds.Tables.Contains("Trim") = True Then
                HTMLReport &= "<BR>"
                HTMLReport &= "<center><font face ='Courier New' size=4><b>Trims Details</b></font></center>"
                HTMLReport &= "<BR><table border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 800>"
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD colSpan =6 align=Right><font size=1><strong> &nbsp;</Strong></font></TD>"
                HTMLReport &= "<TD colSpan =2 align=center><font size=2><B>  Costing  </B></font></TD>"
                HTMLReport &= "<TD colSpan =2 align=center><font size=2><B>  Actual  </B></font></TD>"
                HTMLReport &= "<TD><font size=2>  &nbsp;  </font></TD>"
                HTMLReport &= "<TD><font size=2>  &nbsp;  </font></TD>"
                HTMLReport &= "<TD><font size=2>  &nbsp;  </font></TD>"
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><Td align=center><Font size=2>Trim/Item Desc</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Color</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Est Qty</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Ord Qty</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Rec Qty</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Unit</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Rate</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Amount</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Rate</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Amount</Td>"
                HTMLReport &= "<Td align=center><Font size=2>Diff.Amt</Td>"
                HTMLReport &= "<Td ><Font size=2>PoNo</Td>"
                HTMLReport &= "<Td ><Font size=2>Supplier</Td></TR>"
                Dim F As Double, FA As Double
                ' As with fabric, only the actual total is reset, and TrimEstTotal relies on its
                ' default of zero.
                CTrimOrdTotal = 0
                For i = 0 To ds.Tables("Trim").Rows.Count - 1
                    CFab = ds.Tables("Trim").Rows.Item(i)
                    HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD><font size=1>" & HtmlText(CFab.Item("TrimDesc")) & "&nbsp;</font></TD>"
                    HTMLReport &= "<TD><font size=1>" & HtmlText(CFab.Item("ItColor")) & "&nbsp;</font></TD>"
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(CFab.Item("Estimated")), "#0.00") & "</font></TD>"
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(CFab.Item("Ordered")), "#0.00") & "</font></TD>"
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(CFab.Item("Recd")), "#0.00") & "</font></TD>"
                    HTMLReport &= "<TD align=Left><font size=1>" & HtmlText(CFab.Item("Unit")) & "&nbsp;</font></TD>"
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(CFab.Item("Cost_Rate")), "#0.00") & "</font></TD>"
                    ' The trim amounts use the same arithmetic as fabric: received quantity times
                    ' costing rate, and received quantity times NRate. Their difference is costing
                    ' minus actual.
                    F = Val(CFab.Item("Recd")) * Val(CFab.Item("Cost_Rate"))
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(F), "#0.00") & "</font></TD>"
                    TrimEstTotal = TrimEstTotal + Val(F)
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(CFab.Item("NRate")), "#0.00") & "</font></TD>"
                    FA = Val(CFab.Item("Recd")) * Val(CFab.Item("NRate"))
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(FA), "#0.00") & "</font></TD>"
                    CTrimOrdTotal = CTrimOrdTotal + Val(FA)
                    HTMLReport &= "<TD align=Right><font size=1>" & Format(Val(F) - Val(FA), "#0.00") & "</font></TD>"

                    strTrimPo = "" : strTrimVendor = ""
                    If ds.Tables.Contains("TrimVendor") = True Then
                        ' The branch test here is the reverse of the fabric one, but the effect is
                        ' the same. Style-wise rows match vendors by ItemDesc against TrimDesc
                        ' alone, with quotes doubled, while order rows match by numeric SpNo.
                        If blnStylewise = True Then
                            TrimDtl = ds.Tables("TrimVendor").Select("ItemDesc = '" & Trim(CFab.Item("TrimDesc")).ToString.Replace("'", "''") & "'")
                        Else
                            TrimDtl = ds.Tables("TrimVendor").Select("SpNo = " & Trim(CFab.Item("SpNo")))
                        End If

                        If TrimDtl.Length > 0 Then
                            For k As Integer = 0 To TrimDtl.Length - 1
                                If k > 0 Then
                                    strTrimPo &= ","
                                    strTrimVendor &= ","
                                End If
                                strTrimPo &= TrimDtl(k).Item("PoNo")
                                strTrimVendor &= TrimDtl(k).Item("Vendor")
                            Next
                            HTMLReport &= "<Td ><Font size=1>" & System.Net.WebUtility.HtmlEncode(strTrimPo) & "</Td>"
                            HTMLReport &= "<Td ><Font size=1>" & System.Net.WebUtility.HtmlEncode(strTrimVendor) & "</Td></TR>"
                        Else
                            HTMLReport &= "<Td align = center><Font size=1>X</Td>"
                            HTMLReport &= "<Td align = center><Font size=1>X</Td></TR>"
                        End If
                    Else
                        HTMLReport &= "<Td align = center><Font size=1>X</Td>"
                        HTMLReport &= "<Td align = center><Font size=1>X</Td></TR>"
                    End If

                    CFab = Nothing
                Next
                ' A colSpan of 7 covers the six descriptive columns plus costing Rate, so the
                ' totals line up under the two Amount columns and Diff.Amt within the 13-column
                ' grid.
                HTMLReport &= "<TR bordercolordark=White  bordercolorlight=Gray><TD colSpan =7 align=Right><font size=1><strong> Total &nbsp;</Strong></font></TD>"
                HTMLReport &= "<TD align=Right><font size=1><Strong>" & Format(Val(TrimEstTotal), "#0.00") & "</Strong></font></TD>"
                HTMLReport &= "<TD align=Right><font size=1><Strong> &nbsp; </Strong></font></TD>"
                HTMLReport &= "<TD align=Right><font size=1><Strong>" & Format(Val(CTrimOrdTotal), "#0.00") & "</Strong></font></TD>"
                HTMLReport &= "<TD align=Right><font size=1><Strong>" & Format(Val(TrimEstTotal) - Val(CTrimOrdTotal), "#0.00") & "</Strong></font></TD>"
                HTMLReport &= "<TD align=Right><font size=1>&nbsp;</font></TD>"
                HTMLReport &= "<td>&nbsp;</td></TR></Table>"
            End If
            HTMLReport &= "</Body></Html>"
            ' The whole page is written in one call. The writer and stream are closed before the
            ' viewer navigates, so the file is flushed when it is read; the repeat closes in
            ' Finally have no further effect.
            objStream.Write(HTMLReport)
            objStream.Close()
            fs.Close()
            ' Each call opens another maximized viewer on the same fixed file path, so an earlier
            ' viewer that is reloaded shows the newest report.
            Dim ReportViewer As New frmReports
            ReportViewer.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            ReportViewer.WindowState = FormWindowState.Maximized
            ReportViewer.Show()
            ReportViewer.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Material Review Report")
            Exit Sub
        Finally
            If objStream IsNot Nothing Then objStream.Close()
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Trims surrounding spaces, then encodes characters such as &lt;, &gt; and &amp; so database
    ''' text appears as text rather than as markup. It is Shared because it uses no form state.
    ''' </summary>
    Private Shared Function HtmlText(ByVal value As Object) As String
        Return System.Net.WebUtility.HtmlEncode(Trim(value))
    End Function

#End Region

End Class
