' Builds the Order Review report as an HTML page and opens it in a maximized frmReports window.
' Win_OrderReview calls a stored procedure through WovenService: AOrderReview by order id, or
' AOrderReviewStylewise by IPO number and style. The result's XML is turned into a DataSet by
' cnvtToDs, and its tables are renamed by pairs. The Header, Fabric, Trim, FabVendor and
' TrimVendor tables then feed a single HTML string, which is written to Report.html under the
' common application data folder and then loaded into the viewer's WebControl. Every database text
' value passes through EncodeHtml before it enters the markup.
#Region " Importing namespaces "
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Data.Sql

Imports Target.WovenServ
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
#End Region


Partial Public Class FrmReportSel
    Inherits System.Windows.Forms.Form


#Region " Order Review Listing "
    ''' <summary>
    ''' The report is built in one of two modes. Order mode is the default; when blnStylewise is
    ''' True it runs by IPO number and style. The mode picks the procedure, the header fields shown,
    ''' and how vendor rows are matched to fabric and trim rows.
    ''' </summary>
    Public Sub Win_OrderReview(ByVal lngOrderId As Long, ByVal lngIpono As Long, ByVal StrStyle As String, Optional ByVal blnStylewise As Boolean = False)
        ' A zero order id returns silently in both modes, even though the stylewise query never
        ' sends the order id.
        If Val(lngOrderId) = 0 Then Exit Sub
        Dim service As New WovenService
        Dim Rstr As String, xmldoc As New Xml.XmlDocument
        Dim dsOrdReview As New DataSet
        ' The array holds two parameters, but only the stylewise call passes both.
        Dim Param(1) As SqlParameter
        Param(0) = New SqlParameter
        Param(1) = New SqlParameter
        If blnStylewise Then
            With Param(0)
                .DbType = DbType.Int64
                .ParameterName = "@Ipono"
                .Value = Val(lngIpono)
            End With
            With Param(1)
                .DbType = DbType.String
                .ParameterName = "@Style"
                .Value = Trim(StrStyle)
            End With
            ' The procedure result is taken as XML text through OuterXml and reloaded below, so
            ' the rest of the method works only on the converted DataSet.
            Rstr = service.FillDatasetFromProcedure("AOrderReviewStylewise", Param).OuterXml
        Else
            With Param(0)
                .DbType = DbType.Int64
                .ParameterName = "@Orderid"
                .Value = Val(lngOrderId)
            End With
            ' Only @Orderid is sent here; wrapping Param(0) in a new one-element array keeps the
            ' unused second slot out of the call.
            Rstr = service.FillDatasetFromProcedure("AOrderReview", New SqlParameter() {Param(0)}).OuterXml
        End If
        xmldoc.LoadXml(Rstr)

        dsOrdReview = cnvtToDs(xmldoc)

        ' When an Error table is returned, the first row's MEssage column is shown with the
        ' critical icon (style 16), and no report is produced.
        If dsOrdReview.Tables.Contains("Error") Then
            MsgBox(dsOrdReview.Tables("Error").Rows(0).Item("MEssage"), 16, Me.Text)
            Exit Sub
        End If

        ' Style 64 is the information icon; an empty result ends the method before any file is
        ' touched.
        If dsOrdReview.Tables.Count = 0 Then MsgBox("Records not found", 64, Me.Text) : Exit Sub
        ' The tables arrive in pairs: an even-indexed table whose first cell holds a name,
        ' followed by the data table that gets that name. For example, if table 0 holds "Header",
        ' table 1 is renamed Header. Every later lookup by name depends on this step.
        For i As Integer = 0 To dsOrdReview.Tables.Count - 1 Step 2
            dsOrdReview.Tables(i + 1).TableName = dsOrdReview.Tables(i).Rows(0).Item(0)
        Next


        ' The header table is required; the fabric and trim sections are optional and are skipped
        ' when their tables are absent.
        If dsOrdReview.Tables.Contains("Header") = False Then MsgBox("Records(Header) not found", 64, Me.Text) : Exit Sub

        Dim fs As System.IO.FileStream = Nothing
        Dim m_objStreamWriter As System.IO.StreamWriter = Nothing
        Try
            ' FileMode.Create overwrites the same fixed file on every run, so each report replaces
            ' the previous one.
            fs = New System.IO.FileStream(Application.CommonAppDataPath + "\Report.html", IO.FileMode.Create)
            m_objStreamWriter = New System.IO.StreamWriter(fs)

            Dim strTmp As String
            ' strTmp starts as Nothing; VB concatenation treats that as an empty string, so the
            ' first append just starts the page.
            strTmp += "<Html><Body>"
            strTmp += "<center><Font Face='Courier New' size=4><b>Order Review Report</b></font></center><BR>"

            Dim dr As DataRow
            dr = dsOrdReview.Tables("Header").Rows(0)

            ' Order mode adds the IPO date, season, order number and date, art number and garment
            ' description. Stylewise mode shows only the IPO number, with the style in place of
            ' style/art.
            If blnStylewise = False Then
                strTmp += "<Table width=700 border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white>"
                strTmp += "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                     "<TD><Font size=2> Company</TD>" & _
                     "<TD><Font size=2>" & EncodeHtml(Trim(dr("Company"))) & "</font></TD>"
                strTmp += "<TD><Font size=2> IPO No/Date</font></TD>" & _
                        "<TD><Font size=2>" & EncodeHtml(Trim(dr("IpoNo"))) & " - " & EncodeHtml(Trim(dr("IpoDt"))) & "</font></TD></TR>"
                strTmp += "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                      "<TD><Font size=2> Buyer</font></TD>" & _
                      "<TD><Font size=2>" & EncodeHtml(Trim(dr("Buyer"))) & "</font></TD>"
                strTmp += "<TD><Font size=2> Season</font></TD>" & _
                        "<TD><Font size=2>" & EncodeHtml(Trim(dr("season"))) & "</font></TD></TR>"
                strTmp += "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                     "<TD><Font size=2> Order No.</font></TD>" & _
                     "<TD><Font size=2>" & EncodeHtml(Trim(dr("Orderno"))) & "</font></TD>"
                strTmp += "<TD><Font size=2> Order Date</font></TD>" & _
                        "<TD><Font size=2>" & EncodeHtml(Trim(dr("OrderDt"))) & "</font></TD></TR>"
                strTmp = strTmp & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                   "<TD><Font size=2> Style/Art</font></TD>" & _
                   "<TD><Font size=2>" & EncodeHtml(Trim(dr("Style"))) & IIf(Trim(dr("ArtNo")) = "", "", " - " & EncodeHtml(Trim(dr("ArtNo")))) & "</font></TD>"
                strTmp += "<TD><Font size=2> Quantity</font></TD>" & _
                        "<TD><Font size=2>" & EncodeHtml(Trim(dr("Qty"))) & "</font></TD></TR>"
                strTmp += "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                     "<TD><Font size=2> Garment Desc.</font></TD>" & _
                     "<TD><Font size=2>" & EncodeHtml(Trim(dr("Garment"))) & "</font></TD>"
                strTmp += "<TD><Font size=2> Ship Date</font></TD>" & _
                        "<TD><Font size=2>" & EncodeHtml(Trim(dr("Shipdt"))) & "</font></TD></TR>"
                strTmp += "</Table>"
            Else
                strTmp += "<Table width=700 border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white>"
                strTmp += "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                     "<TD><Font size=2> Company</TD>" & _
                     "<TD><Font size=2>" & EncodeHtml(Trim(dr("Company"))) & "</font></TD>"
                strTmp += "<TD><Font size=2> IPO No/Date</font></TD>" & _
                        "<TD><Font size=2>" & EncodeHtml(Trim(dr("IpoNo"))) & "</font></TD></TR>"
                strTmp += "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                     "<TD><Font size=2> Buyer</font></TD>" & _
                     "<TD><Font size=2>" & EncodeHtml(Trim(dr("Buyer"))) & "</font></TD>"
                strTmp += "<TD><Font size=2> Style/Art</font></TD>" & _
                        "<TD><Font size=2>" & EncodeHtml(Trim(dr("Style"))) & "</font></TD></TR>"
                strTmp += "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                     "<TD><Font size=2> Quantity</font></TD>" & _
                     "<TD><Font size=2>" & EncodeHtml(Trim(dr("Qty"))) & "</font></TD>"
                strTmp += "<TD><Font size=2> Ship Date</font></TD>" & _
                        "<TD><Font size=2>" & EncodeHtml(Trim(dr("Shipdt"))) & "</font></TD></TR>"
                strTmp += "</Table>"
            End If

            dr = Nothing
            Dim drFab As DataRow(), drTrim() As DataRow, ic As Long
            ' dbltotamt is shared by both sections and is reset before each one, so each section's
            ' total covers only its own rows.
            Dim dbltotamt As Double
            If dsOrdReview.Tables.Contains("Fabric") Then
                strTmp += "<BR>"
                strTmp += "<center><font face ='Courier New' size=4><b>Fabric Details</b></font></center>"

                strTmp += "<BR><table border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 800>"
                strTmp += "<TR bordercolordark=White  bordercolorlight=Gray><Td ><Font size=2>Color/Pattern</Td>"
                strTmp += "<Td ><Font  size=2>Fab Type</Td>"
                strTmp += "<Td ><Font size=2>Content</Td>"
                strTmp += "<Td ><Font size=2>Reference</Td>"
                strTmp += "<Td ><Font size=2>Width</Td>"
                strTmp += "<Td ><Font size=2>Est Qty</Td>"
                strTmp += "<Td ><Font size=2>Ord Qty</Td>"
                strTmp += "<Td ><Font size=2>Rec Qty</Td>"
                strTmp += "<Td ><Font size=2>Unit</Td>"
                strTmp += "<Td ><Font size=2>Rate</Td>"
                strTmp += "<Td ><Font size=2>Amount</Td>"
                strTmp += "<Td ><Font size=2>PoNo</Td>"
                strTmp += "<Td ><Font size=2>Supplier</Td></TR>"

                dbltotamt = 0
                For ic = 0 To dsOrdReview.Tables("Fabric").Rows.Count - 1
                    Dim drFab1 As DataRow = dsOrdReview.Tables("Fabric").Rows(ic)
                    strTmp += "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                    "<TD><font size=1>" & EncodeHtml(Trim(drFab1("Color"))) & "&nbsp;</font></TD>"
                    strTmp += "<TD><font size=1>" & EncodeHtml(Trim(drFab1("ItemType"))) & "&nbsp;</font></TD>"
                    strTmp += "<TD><font size=1>" & EncodeHtml(Trim(drFab1("Content"))) & "&nbsp;</font></TD>"
                    strTmp += "<TD><font size=1>" & EncodeHtml(Trim(drFab1("Weaven"))) & "&nbsp;</font></TD>"
                    strTmp += "<TD align=Right><font size=1>" & EncodeHtml(Trim(drFab1("Width"))) & "&nbsp;</font></TD>"
                    ' Numeric cells go through Val and Format "#0.00", so 3.5 prints as 3.50 and
                    ' text that does not start with a number prints as 0.00.
                    strTmp += "<TD align=Right><font size=1>" & Format(Val(drFab1("Estimated")), "#0.00") & "</font></TD>"
                    strTmp += "<TD align=Right><font size=1>" & Format(Val(drFab1("Ordered")), "#0.00") & "</font></TD>"
                    strTmp += "<TD align=Right><font size=1>" & Format(Val(drFab1("Recd")), "#0.00") & "</font></TD>"
                    strTmp += "<TD align=Left><font size=1>" & EncodeHtml(Trim(drFab1("Unit"))) & "&nbsp;</font></TD>"
                    strTmp += "<TD align=Right><font size=1>" & Format(Val(drFab1("Rate")), "#0.00") & "</font></TD>"
                    ' The amount is priced on the received quantity, not the ordered one. For
                    ' example, Recd 120 at Rate 2.5 gives 300.00, which is also added to the
                    ' section total.
                    Dim amt As Double = Val(drFab1("Recd")) * Val(drFab1("Rate"))
                    strTmp += "<TD align=Right><font size=1>" & Format(Val(amt), "#0.00") & "</font></TD>"
                    dbltotamt += Val(amt)
                    '------------ PO no and Vendor.............
                    Dim Pono As String = "", Vendor As String = ""
                    If dsOrdReview.Tables.Contains("FabVendor") Then
                        Dim intIndex As Integer
                        If blnStylewise = False Then
                            ' In order mode vendors are matched by SpNo, a numeric comparison with
                            ' no quotes. In stylewise mode they are matched on fabric type,
                            ' content, weave and the FabColor column (not the displayed Color),
                            ' with single quotes doubled to keep the filter expression valid.
                            drFab = dsOrdReview.Tables("FabVendor").Select("SpNo = " & Trim(drFab1("SpNo")))
                        Else
                            drFab = dsOrdReview.Tables("FabVendor").Select("FabType = '" & Trim(drFab1("ItemType")).ToString.Replace("'", "''") & "' and Content='" & Trim(drFab1("Content")).ToString.Replace("'", "''") & "' and WeavenType = '" & Trim(drFab1("Weaven")).ToString.Replace("'", "''") & "' and Color='" & Trim(drFab1("FabColor")).ToString.Replace("'", "''") & "'")

                        End If
                        ' All matching vendor rows are joined in the same order into two parallel
                        ' comma lists. For example, PO 11 from vendor P and PO 12 from vendor Q
                        ' give "11,12" and "P,Q".
                        If drFab.Length > 0 Then
                            For intIndex = 0 To drFab.Length - 1
                                If intIndex > 0 Then
                                    Pono += ","
                                    Vendor += ","
                                End If
                                Pono = Pono & drFab(intIndex).Item("PoNo")
                                Vendor = Vendor & drFab(intIndex).Item("Vendor")
                            Next
                            strTmp += "<Td ><Font size=1>" & EncodeHtml(Pono) & "</Td>"
                            strTmp += "<Td ><Font size=1>" & EncodeHtml(Vendor) & "</Td></TR>"
                        Else
                            ' An X in both cells marks a fabric row with no vendor match. The
                            ' branch below does the same when no vendor table exists at all.
                            strTmp += "<Td align = center><Font size=1>X</Td>"
                            strTmp += "<Td align = center><Font size=1>X</Td></TR>"
                        End If

                    Else
                        strTmp += "<Td align = center><Font size=1>X</Td>"
                        strTmp += "<Td align = center><Font size=1>X</Td></TR>"
                    End If
                    drFab1 = Nothing
                Next
                ' colSpan 10 covers the ten columns before Amount, so the total lines up under the
                ' Amount column. The two empty cells after it fill the PoNo and Supplier columns.
                strTmp += "<TR bordercolordark=White  bordercolorlight=Gray><TD colSpan =10 align=Right><font size=1><strong> Total &nbsp;</Strong></font></TD>"
                strTmp += "<TD align=Right><font size=1><Strong>" & Format(Val(dbltotamt), "#0.00") & "</Strong></font></TD>"
                strTmp += "<td>&nbsp;</td><td>&nbsp;</td></Table>"
            End If

            If dsOrdReview.Tables.Contains("Trim") Then
                strTmp += "<BR>"
                strTmp += "<center><font face ='Courier New' size=4><b>Trims Details</b></font></center>"

                strTmp += "<BR><table border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 800>"
                strTmp += "<TR bordercolordark=White  bordercolorlight=Gray><Td ><Font size=2>Trim/Item Desc</Td>"
                strTmp += "<Td ><Font size=2>Content</Td>"
                strTmp += "<Td ><Font size=2>Style</Td>"
                strTmp += "<Td ><Font size=2>It/Gr Color</Td>"
                strTmp += "<Td ><Font size=2>IT/GR Size</Td>"
                strTmp += "<Td ><Font size=2>Est Qty</Td>"
                strTmp += "<Td ><Font size=2>Ord Qty</Td>"
                strTmp += "<Td ><Font size=2>Rec Qty</Td>"
                strTmp += "<Td ><Font size=2>Unit</Td>"
                strTmp += "<Td ><Font size=2>Rate</Td>"
                strTmp += "<Td ><Font size=2>Amount</Td>"
                strTmp += "<Td ><Font size=2>PoNo</Td>"
                strTmp += "<Td ><Font size=2>Supplier</Td></TR>"

                dbltotamt = 0
                ' Trim rows follow the same layout as fabric rows, but the rate comes from NRate
                ' and the columns describe item colour and size.
                For ic = 0 To dsOrdReview.Tables("Trim").Rows.Count - 1
                    Dim drtrim1 As DataRow = dsOrdReview.Tables("Trim").Rows(ic)
                    strTmp += "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                    "<TD><font size=1>" & EncodeHtml(Trim(drtrim1("TrimDesc"))) & "&nbsp;</font></TD>"
                    strTmp += "<TD><font size=1>" & EncodeHtml(Trim(drtrim1("Content"))) & "&nbsp;</font></TD>"
                    strTmp += "<TD><font size=1>" & EncodeHtml(Trim(drtrim1("Style"))) & "&nbsp;</font></TD>"
                    strTmp += "<TD><font size=1>" & EncodeHtml(Trim(drtrim1("ItColor"))) & "&nbsp;</font></TD>"
                    strTmp += "<TD align=Left><font size=1>" & EncodeHtml(Trim(drtrim1("ItSize"))) & "&nbsp;</font></TD>"


                    strTmp += "<TD align=Right><font size=1>" & Format(Val(drtrim1("Estimated")), "#0.00") & "</font></TD>"
                    strTmp += "<TD align=Right><font size=1>" & Format(Val(drtrim1("Ordered")), "#0.00") & "</font></TD>"
                    strTmp += "<TD align=Right><font size=1>" & Format(Val(drtrim1("Recd")), "#0.00") & "</font></TD>"
                    strTmp += "<TD align=Left><font size=1>" & EncodeHtml(Trim(drtrim1("Unit"))) & "&nbsp;</font></TD>"
                    strTmp += "<TD align=Right><font size=1>" & Format(Val(drtrim1("NRate")), "#0.00") & "</font></TD>"
                    ' As with fabric, the amount is received quantity times NRate, and it adds to
                    ' the trim total only.
                    Dim amt As Double = Val(drtrim1("Recd")) * Val(drtrim1("NRate"))
                    strTmp += "<TD align=Right><font size=1>" & Format(Val(amt), "#0.00") & "</font></TD>"
                    dbltotamt += Val(amt)
                    '------------ PO no and Vendor.............

                    Dim Pono As String = "", Vendor As String = ""
                    If dsOrdReview.Tables.Contains("TrimVendor") Then
                        Dim intIndex As Integer
                        ' The mode test here is written the other way round from the fabric
                        ' section. Stylewise trims match TrimVendor rows whose ItemDesc equals the
                        ' trim description; order mode matches on SpNo.
                        If blnStylewise = True Then
                            drTrim = dsOrdReview.Tables("TrimVendor").Select("ItemDesc = '" & Trim(drtrim1("TrimDesc")).ToString.Replace("'", "''") & "'")
                        Else
                            drTrim = dsOrdReview.Tables("TrimVendor").Select("SpNo = " & Trim(drtrim1("SpNo")))
                        End If
                        If drTrim.Length > 0 Then
                            For intIndex = 0 To drTrim.Length - 1
                                If intIndex > 0 Then
                                    Pono += ","
                                    Vendor += ","
                                End If
                                Pono = Pono & drTrim(intIndex).Item("PoNo")
                                Vendor = Vendor & drTrim(intIndex).Item("Vendor")
                            Next
                            strTmp += "<Td ><Font size=1>" & EncodeHtml(Pono) & "</Td>"
                            strTmp += "<Td ><Font size=1>" & EncodeHtml(Vendor) & "</Td></TR>"
                        Else
                            strTmp += "<Td align = center><Font size=1>X</Td>"
                            strTmp += "<Td align = center><Font size=1>X</Td></TR>"
                        End If
                    Else
                        strTmp += "<Td align = center><Font size=1>X</Td>"
                        strTmp += "<Td align = center><Font size=1>X</Td></TR>"
                    End If
                    drtrim1 = Nothing
                Next
                ' Same total row layout as the fabric section: ten spanned columns, then Amount,
                ' then two blank cells.
                strTmp += "<TR bordercolordark=White  bordercolorlight=Gray><TD colSpan =10 align=Right><font size=1><strong> Total &nbsp;</Strong></font></TD>"
                strTmp += "<TD align=Right><font size=1><Strong>" & Format(Val(dbltotamt), "#0.00") & "</Strong></font></TD>"
                strTmp += "<td>&nbsp;</td><td>&nbsp;</td></Table>"
            End If

            strTmp += "</Body></Html>"
            ' The writer and stream are closed before navigating, so the browser control reads a
            ' complete file. The Finally block closes them again, and a repeated Close does
            ' nothing.
            m_objStreamWriter.Write(strTmp)
            m_objStreamWriter.Close()
            fs.Close()

            Dim frmNew As New frmReports
            ' The viewer form loads the file by path rather than receiving the HTML string.
            frmNew.WebControl.Navigate2(Application.CommonAppDataPath + "\Report.html")
            frmNew.WindowState = FormWindowState.Maximized
            frmNew.Show()
            frmNew.BringToFront()

        Catch ex As Exception
            ' Only failures from writing the file onward are caught here; errors while fetching or
            ' converting the data, which happen before the Try, propagate to the caller.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Order Review Report")
        Finally
            If m_objStreamWriter IsNot Nothing Then m_objStreamWriter.Close()
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' HtmlEncode turns markup characters into entities. For example, "A&amp;B" becomes
    ''' "A&amp;amp;B", so names containing &lt;, &amp; or quotes cannot break the table layout.
    ''' </summary>
    Private Shared Function EncodeHtml(ByVal value As String) As String
        Return System.Net.WebUtility.HtmlEncode(value)
    End Function
#End Region

End Class
