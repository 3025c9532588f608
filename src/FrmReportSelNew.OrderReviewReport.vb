' Builds an order review report as an HTML page from stored-procedure results fetched through a
' web service, then shows that page in a report window. Win_OrderReview picks one of three
' procedures from its flags, loads the returned XML into a DataSet through cnvtToDs, and renames
' the result tables from the label tables that come before them. It then writes a header table,
' followed by fabric and trim sections when their tables exist. Each fabric or trim row is joined
' to its matching vendor rows to list purchase orders, delivery dates and suppliers. The finished
' markup is written to Report.html under the common application data folder, and frmReports is
' pointed at that file only after the writer has been closed.
Imports System.Xml
Imports Target.WovenServ
Imports System.IO
Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

#Region " Order Review Reports "
    ''' <summary>
    ''' On a failed check it returns without writing anything, and shows the cause in a message box
    ''' where there is one. blnStylewise wins over blnIpowise when both are set, and the default
    ''' path queries by order id instead of IPO number.
    ''' </summary>
    Public Sub Win_OrderReview(ByVal lngOrderId As Long, ByVal lngIpono As Long, ByVal StrStyle As String, Optional ByVal blnStylewise As Boolean = False, Optional ByVal blnIpowise As Boolean = False)

        'Used to display Order review report. 
        'Types - Style wise, Ipowise & Overall.
        'takes lngOrderID, lngIpono & Style as Parameters, blnStylewise used to display stylewise report ,& blnIpowise flag to display ipowise report.
        'If blnIpowise and blnStylewise flags are true , call stylewise sp is used; if ipowise flag alone is tru, call SP Ipowise is used.

        If Val(lngOrderId) = 0 And Val(TxtIpono.Text) = 0 Then
            Exit Sub
        End If

        Dim strHTML As String
        Dim strSQL As String
        Dim aCondition() As DataRow
        Dim SqlPrmOrderid As SqlParameter
        Dim SqlPrmStyle As SqlParameter
        Dim ObjWs As New WovenService
        Dim SqlPrmArray() As SqlParameter
        Dim StrXML As String
        Dim Connstr As String
        Dim Doc As New Xml.XmlDocument
        Dim DS As New DataSet
        Dim lngCtr As Long
        Dim IntCtr As Integer
        Dim lngTotOrdrQty As Long, lngTotRcdQty As Long, lngTotInvQty As Long, lngTotReadyQty As Long
        Dim FSW As FileStream
        Dim mfrmReports As frmReports
        Dim srm As StreamWriter
        Dim IntM As Integer, IntN As Integer

        ' One parameter object carries either @Ipono or @Orderid depending on the branch; the
        ' style parameter only goes into the array on the stylewise path.
        SqlPrmOrderid = New SqlParameter
        SqlPrmStyle = New SqlParameter

        If (blnStylewise = True) Then
            SqlPrmOrderid.DbType = DbType.Int64
            SqlPrmOrderid.ParameterName = "@Ipono"
            SqlPrmOrderid.Value = Val(lngIpono)

            SqlPrmStyle.DbType = DbType.String
            SqlPrmStyle.ParameterName = "@Style"
            SqlPrmStyle.Value = Trim(StrStyle)
            ' New SqlParameter(1) declares an upper bound of 1, so the array holds exactly the two
            ' parameters listed.
            SqlPrmArray = New SqlParameter(1) {SqlPrmOrderid, SqlPrmStyle}

            ' The procedure result is taken as XML text through OuterXml and parsed again below,
            ' so all three branches share the same StrXML handling.
            StrXML = ObjWs.FillDatasetFromProcedure("AOrderReviewStylewise", SqlPrmArray).OuterXml

        ElseIf (blnIpowise = True) Then
            SqlPrmOrderid.DbType = DbType.Int64
            SqlPrmOrderid.ParameterName = "@Ipono"
            SqlPrmOrderid.Value = Val(lngIpono)

            SqlPrmArray = New SqlParameter(0) {SqlPrmOrderid}
            ' The ipowise procedure receives only the IPO number; StrStyle plays no part on this
            ' path.
            StrXML = ObjWs.FillDatasetFromProcedure("AOrderReviewIpowise", SqlPrmArray).OuterXml

        Else

            SqlPrmOrderid.DbType = DbType.Int64
            SqlPrmOrderid.ParameterName = "@Orderid"
            ' Val is applied to the Long, so the value assigned is a Double even though the
            ' parameter's DbType is Int64.
            SqlPrmOrderid.Value = Val(lngOrderId)
            SqlPrmArray = New SqlParameter(0) {SqlPrmOrderid}
            StrXML = ObjWs.FillDatasetFromProcedure("AOrderReview", SqlPrmArray).OuterXml
        End If

        ' A failed service call shows up as a table named Error in the converted DataSet rather
        ' than as an exception. Its first row's message is shown and nothing is written.
        Doc.LoadXml(StrXML)
        DS = cnvtToDs(Doc)

        If DS.Tables.Contains("Error") = True Then
            MsgBox(DS.Tables("Error").Rows(0)("MEssage"), MsgBoxStyle.Critical, Text)
            Exit Sub
        End If

        ' An empty DataSet means no result sets came back at all, which is reported as an
        ' information message rather than an error.
        If DS.Tables.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        ' Results arrive in pairs: each even-indexed table is a label whose first cell becomes the
        ' name of the table right after it. For example, if table 0 holds "Header" in its first
        ' cell, table 1 is renamed Header, and table 2's label names table 3. Every later lookup
        ' (Header, Fabric, FabVendor, Trim, TrimVendor) depends on this renaming.
        For IntCtr = 0 To DS.Tables.Count - 1 Step 2
            DS.Tables(IntCtr + 1).TableName = DS.Tables(IntCtr).Rows(0)(0)
        Next

        ' Only Header is required; the fabric and trim sections are skipped without any message
        ' when their tables are absent.
        If DS.Tables.Contains("Header") = False Then
            MsgBox("Records(Header) not found", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        Dim DRow As DataRow
        Dim LngCtr1 As Long, IntCtr1 As Integer
        Dim dblFabTot As Double, dblTransAmt As Double, dblAmount As Double, dblAcsTot As Double
        Dim strPoNo As String
        Dim strSpNo As String
        Dim strVendor As String
        Dim strDelDt As String
        Try
            ' FileMode.Create replaces any Report.html left by an earlier run, so each report
            ' overwrites the previous one at the same fixed path.
            FSW = New FileStream(Application.CommonAppDataPath & "\" & "Report.html", FileMode.Create)
            srm = New StreamWriter(FSW)
            strHTML = strHTML & "<Html><Body>"

            strHTML = strHTML & "<center><Font Face='Courier New' size=4><b>Order Review Report</b></font></center><BR>"
            ' Only the first header row is used, however many rows the Header table holds.
            DRow = DS.Tables("Header").Rows(0)
            ' The stylewise and ipowise headers have the same six-cell layout. The order-level
            ' header also shows the IPO date, season, order number and date, and garment
            ' description, and adds the art number to the style only when it is not blank.
            If blnStylewise = True Then
                strHTML = strHTML & "<Table width=700 border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white>"
                strHTML = strHTML & "<TR><TD><Font size=2> Company</TD>" & "<TD><Font size=2>" & Trim(DRow("Company")) & "</font></TD>"
                strHTML = strHTML & "<TD><Font size=2> IPO No/Date</font></TD>" & "<TD><Font size=2>" & Trim(DRow("IpoNo")) & "</font></TD></TR>"
                strHTML = strHTML & "<TR><TD><Font size=2> Buyer</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Buyer")) & "</font></TD>"
                strHTML = strHTML & "<TD><Font size=2> Style/Art</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Style")) & "</font></TD></TR>"
                strHTML = strHTML & "<TR><TD><Font size=2> Quantity</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Qty")) & "</font></TD>"
                strHTML = strHTML & "<TD><Font size=2> Ship Date</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Shipdt")) & "</font></TD></TR>"
                strHTML = strHTML & "</Table>"
            ElseIf blnIpowise = True Then
                strHTML = strHTML & "<Table width=700 border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white>"
                strHTML = strHTML & "<TR><TD><Font size=2> Company</TD>" & "<TD><Font size=2>" & Trim(DRow("Company")) & "</font></TD>"
                strHTML = strHTML & "<TD><Font size=2> IPO No/Date</font></TD>" & "<TD><Font size=2>" & Trim(DRow("IpoNo")) & "</font></TD></TR>"
                strHTML = strHTML & "<TR><TD><Font size=2> Buyer</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Buyer")) & "</font></TD>"
                strHTML = strHTML & "<TD><Font size=2> Style/Art</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Style")) & "</font></TD></TR>"
                strHTML = strHTML & "<TR><TD><Font size=2> Quantity</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Qty")) & "</font></TD>"
                strHTML = strHTML & "<TD><Font size=2> Ship Date</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Shipdt")) & "</font></TD></TR>"
                strHTML = strHTML & "</Table>"
            Else
                strHTML = strHTML & "<Table width=700 border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white>"
                strHTML = strHTML & "<TR><TD><Font size=2> Company</TD>" & "<TD><Font size=2>" & Trim(DRow("Company")) & "</font></TD>"
                strHTML = strHTML & "<TD><Font size=2> IPO No/Date</font></TD>" & "<TD><Font size=2>" & Trim(DRow("IpoNo")) & " - " & Trim(DRow("IpoDt")) & "</font></TD></TR>"
                strHTML = strHTML & "<TR><TD><Font size=2> Buyer</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Buyer")) & "</font></TD>"
                strHTML = strHTML & "<TD><Font size=2> Season</font></TD>" & "<TD><Font size=2>" & Trim(DRow("season")) & "</font></TD></TR>"
                strHTML = strHTML & "<TR><TD><Font size=2> Order No.</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Orderno")) & "</font></TD>"
                strHTML = strHTML & "<TD><Font size=2> Order Date</font></TD>" & "<TD><Font size=2>" & Trim(DRow("OrderDt")) & "</font></TD></TR>"
                strHTML = strHTML & "<TR><TD><Font size=2> Style/Art</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Style")) & IIf(Trim(DRow("ArtNo")) = "", "", " - " & Trim(DRow("ArtNo"))) & "</font></TD>"
                strHTML = strHTML & "<TD><Font size=2> Quantity</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Qty")) & "</font></TD></TR>"
                strHTML = strHTML & "<TR><TD><Font size=2> Garment Desc.</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Garment")) & "</font></TD>"
                strHTML = strHTML & "<TD><Font size=2> Ship Date</font></TD>" & "<TD><Font size=2>" & Trim(DRow("Shipdt")) & "</font></TD></TR>"
                strHTML = strHTML & "</Table>"
            End If

            DRow = Nothing
            '<------------------------------------------------------ Fabric Details --------------------------------------------->

            If DS.Tables.Contains("Fabric") = True Then
                ' The fabric table has 17 columns, with Amount as the fourteenth; the Total row's
                ' colspan of 13 relies on that to line up.
                strHTML = strHTML & "<BR>"
                strHTML = strHTML & "<center><font face ='Courier New' size=4><b>Fabric Details</b></font></center>"
                strHTML = strHTML & "<BR><table border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 800>"
                strHTML = strHTML & "<TR><Td ><Font size=2>Color/Pattern</Td>"
                strHTML = strHTML & "<Td ><Font  size=2>Fab Type</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Content</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Reference</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Width</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Order Quantity</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Consumption</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Estimated Quantity</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Request Received Date</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Ordered Quantity</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Received Quantity</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Unit</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Rate</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Amount</Td>"
                strHTML = strHTML & "<Td ><Font size=2>PoNo/Dt</Td>"
                strHTML = strHTML & "<Td ><Font size=2>DelDt</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Supplier</Td></TR>"
                dblFabTot = 0
                For lngCtr = 0 To DS.Tables("Fabric").Rows.Count - 1
                    DRow = DS.Tables("Fabric").Rows(lngCtr)

                    ' Text cells end with &nbsp; so empty values still draw a bordered cell.
                    ' Numeric cells pass through Val and Format "#0.00", so a blank or non-numeric
                    ' value shows as 0.00.
                    strHTML = strHTML & "<TR><TD><font size=1>" & Trim(DRow("Color")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD><font size=1>" & Trim(DRow("ItemType")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD><font size=1>" & Trim(DRow("Content")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD><font size=1>" & Trim(DRow("Weaven")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD align=Right><font size=1>" & Trim(DRow("Width")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD align=Right><font size=1>" & Trim(DRow("QtyPcs")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD align=Right><font size=1>" & Trim(DRow("Cons")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD align=Right><font size=1>" & Format(Val(DRow("Estimated")), "#0.00") & "</font></TD>"

                    ' A request date of 01/01/1900 is treated the same as an empty date and shown
                    ' as a blank cell.
                    If Trim(DRow("PoDeptRcdDt")) = "01/01/1900" Or Trim(DRow("PoDeptRcdDt")) = "" Then
                        strHTML = strHTML & "<TD><font size=1>" & "&nbsp;" & "</font></TD>"
                    Else
                        strHTML = strHTML & "<TD><font size=1>" & Trim(DRow("PoDeptRcdDt")) & "&nbsp;</font></TD>"
                    End If

                    strHTML = strHTML & "<TD align=Right><font size=1>" & Format(Val(DRow("Ordered")), "#0.00") & "</font></TD>"
                    strHTML = strHTML & "<TD align=Right><font size=1>" & Format(Val(DRow("Recd")), "#0.00") & "</font></TD>"
                    strHTML = strHTML & "<TD align=Left><font size=1>" & Trim(DRow("Unit")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD align=Right><font size=1>" & Format(Val(DRow("Rate")), "#0.00") & "</font></TD>"

                    ' Amount is received quantity times rate, not ordered or estimated quantity.
                    ' For example, Recd 120.5 at Rate 2 gives 241.00, which is also added to the
                    ' section total.
                    dblAmount = Val(DRow("Recd")) * Val(DRow("Rate"))

                    strHTML = strHTML & "<TD align=Right><font size=1>" & Format(Val(dblAmount), "#0.00") & "</font></TD>"
                    dblFabTot = dblFabTot + Val(dblAmount)
                    ' The three text accumulators are cleared for each row so vendor text never
                    ' carries over from the previous fabric line.
                    strPoNo = "" : strDelDt = "" : strVendor = ""
                    ' When there is no FabVendor table, or no vendor row matches, the last three
                    ' cells are filled with X.
                    If DS.Tables.Contains("FabVendor") = True Then
                        If blnStylewise = True Then
                            ' For stylewise and ipowise reports a vendor row matches on fabric
                            ' type, content, weave and fabric colour. Single quotes are doubled so
                            ' values containing an apostrophe stay valid inside the Select filter
                            ' string.
                            aCondition = DS.Tables("FabVendor").Select("FabType = '" & Trim(DRow("ItemType")).ToString.Replace("'", "''") & "' and Content='" & Trim(DRow("Content")).ToString.Replace("'", "''") & "' and WeavenType = '" & Trim(DRow("Weaven")).ToString.Replace("'", "''") & "' and Color='" & Trim(DRow("FabColor")).ToString.Replace("'", "''") & "'")
                        ElseIf blnIpowise = True Then
                            aCondition = DS.Tables("FabVendor").Select("FabType = '" & Trim(DRow("ItemType")).ToString.Replace("'", "''") & "' and Content='" & Trim(DRow("Content")).ToString.Replace("'", "''") & "' and WeavenType = '" & Trim(DRow("Weaven")).ToString.Replace("'", "''") & "' and Color='" & Trim(DRow("FabColor")).ToString.Replace("'", "''") & "'")
                        Else
                            ' The order-level report joins on SpNo instead, and inserts it without
                            ' quotes, so the filter compares it as a number expression.
                            aCondition = DS.Tables("FabVendor").Select("SpNo = " & Trim(DRow("SpNo")))
                        End If
                        If aCondition.Length > 0 Then
                            ' Matches are joined side by side with commas, so the Nth entry in
                            ' each of the three cells comes from the same vendor row. Two matches
                            ' give, for example, "P1-D1,P2-D2" in the PO cell and "V1,V2" in the
                            ' supplier cell.
                            For IntCtr1 = 0 To aCondition.Length - 1
                                If IntCtr1 > 0 Then
                                    strPoNo = strPoNo & ","
                                    strDelDt = strDelDt & ","
                                    strVendor = strVendor & ","
                                End If
                                strPoNo = strPoNo & aCondition(IntCtr1)("PoNo") & "-" & aCondition(IntCtr1)("PoDate")
                                strDelDt = strDelDt & aCondition(IntCtr1)("DelDate")
                                strVendor = strVendor & aCondition(IntCtr1)("Vendor")
                            Next
                            strHTML = strHTML & "<Td ><Font size=1>" & strPoNo & "</Td>"
                            strHTML = strHTML & "<Td ><Font size=1>" & strDelDt & "</Td>"
                            strHTML = strHTML & "<Td ><Font size=1>" & strVendor & "</Td></TR>"

                        Else
                            strHTML = strHTML & "<Td align = center><Font size=1>X</Td>"
                            strHTML = strHTML & "<Td align = center><Font size=1>X</Td>"
                            strHTML = strHTML & "<Td align = center><Font size=1>X</Td></TR>"
                        End If
                    Else
                        strHTML = strHTML & "<Td align = center><Font size=1>X</Td>"
                        strHTML = strHTML & "<Td align = center><Font size=1>X</Td>"
                        strHTML = strHTML & "<Td align = center><Font size=1>X</Td></TR>"
                    End If
                    DRow = Nothing
                Next
                ' The total label spans the first 13 columns so the sum lands under Amount,
                ' followed by three empty cells for the PO, delivery and supplier columns.
                strHTML = strHTML & "<TR><TD colSpan =13 align=Right><font size=1><strong> Total &nbsp;</Strong></font></TD>"
                strHTML = strHTML & "<TD align=Right><font size=1><Strong>" & Format(Val(dblFabTot), "#0.00") & "</Strong></font></TD>"
                strHTML = strHTML & "<td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></Table>"
            End If

            '<------------------------------------------------------ Trim Details --------------------------------------------->

            If DS.Tables.Contains("Trim") = True Then
                strHTML = strHTML & "<BR>"
                strHTML = strHTML & "<center><font face ='Courier New' size=4><b>Trims Details</b></font></center>"
                strHTML = strHTML & "<BR><table border=1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 800>"
                strHTML = strHTML & "<TR><Td ><Font size=2>Trim/Item Desc</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Content</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Style</Td>"
                strHTML = strHTML & "<Td ><Font size=2>It/Gr Color</Td>"
                strHTML = strHTML & "<Td ><Font size=2>IT/GR Size</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Order Quantity</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Consumption</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Estimated Quantity</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Request Received Date</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Ordered Quantity</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Received Quantity</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Unit</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Rate</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Amount</Td>"
                strHTML = strHTML & "<Td ><Font size=2>PoNo/Dt</Td>"
                strHTML = strHTML & "<Td ><Font size=2>DelDt</Td>"
                strHTML = strHTML & "<Td ><Font size=2>Supplier</Td></TR>"
                ' dblFabTot is reused as the trim total and reset here, so the fabric total
                ' printed above does not carry into this section.
                dblFabTot = 0
                For lngCtr = 0 To DS.Tables("Trim").Rows.Count - 1
                    DRow = DS.Tables("Trim").Rows(lngCtr)
                    strHTML = strHTML & "<TR><TD><font size=1>" & Trim(DRow("TrimDesc")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD><font size=1>" & Trim(DRow("Content")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD><font size=1>" & Trim(DRow("Style")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD><font size=1>" & Trim(DRow("ItColor")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD align=Left><font size=1>" & Trim(DRow("ItSize")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD><font size=1>" & Trim(DRow("QtyPcs")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD><font size=1>" & Trim(DRow("Cons")) & "&nbsp;</font></TD>"
                    strHTML = strHTML & "<TD align=Right><font size=1>" & Format(Val(DRow("Estimated")), "#0.00") & "</font></TD>"

                    If Trim(DRow("PoDeptRcdDt")) = "01/01/1900" Or Trim(DRow("PoDeptRcdDt")) = "" Then
                        strHTML = strHTML & "<TD><font size=1>" & "&nbsp;" & "</font></TD>"
                    Else
                        strHTML = strHTML & "<TD><font size=1>" & Trim(DRow("PoDeptRcdDt")) & "&nbsp;</font></TD>"
                    End If

                    strHTML = strHTML & "<TD align=Right><font size=1>" & Format(Val(DRow("Ordered")), "#0.00") & "</font></TD>"
                    strHTML = strHTML & "<TD align=Right><font size=1>" & Format(Val(DRow("Recd")), "#0.00") & "</font></TD>"
                    strHTML = strHTML & "<TD align=Left><font size=1>" & Trim(DRow("Unit")) & "&nbsp;</font></TD>"
                    ' Trims are priced from the NRate column rather than Rate, and that same NRate
                    ' drives the amount below.
                    strHTML = strHTML & "<TD align=Right><font size=1>" & Format(Val(DRow("NRate")), "#0.00") & "</font></TD>"

                    ' As with fabric, amount is received quantity times rate: Recd 50 at NRate 0.4
                    ' gives 20.00, which is added to the trim total.
                    dblTransAmt = Val(DRow("Recd")) * Val(DRow("NRate"))

                    strHTML = strHTML & "<TD align=Right><font size=1>" & Format(Val(dblTransAmt), "#0.00") & "</font></TD>"
                    dblFabTot = dblFabTot + Val(dblTransAmt)
                    strPoNo = "" : strVendor = "" : strDelDt = ""
                    If DS.Tables.Contains("TrimVendor") = True Then

                        If blnStylewise = True Then
                            ' Trim vendor rows match on item description alone for stylewise and
                            ' ipowise reports, and on SpNo for the order-level report. Joined
                            ' values and X placeholders follow the same layout as the fabric
                            ' section.
                            aCondition = DS.Tables("TrimVendor").Select("ItemDesc = '" & Trim(DRow("TrimDesc")).ToString.Replace("'", "''") & "'")
                        ElseIf blnIpowise = True Then
                            aCondition = DS.Tables("TrimVendor").Select("ItemDesc = '" & Trim(DRow("TrimDesc")).ToString.Replace("'", "''") & "'")
                        Else
                            aCondition = DS.Tables("TrimVendor").Select("SpNo = " & Trim(DRow("SpNo")))
                        End If

                        If aCondition.Length > 0 Then
                            For IntCtr1 = 0 To aCondition.Length - 1
                                If IntCtr1 > 0 Then
                                    strPoNo = strPoNo & ","
                                    strDelDt = strDelDt & ","
                                    strVendor = strVendor & ","
                                End If
                                strPoNo = strPoNo & aCondition(IntCtr1)("PoNo") & "-" & aCondition(IntCtr1)("PoDate")
                                strDelDt = strDelDt & aCondition(IntCtr1)("DelDate")
                                strVendor = strVendor & aCondition(IntCtr1)("Vendor")
                            Next
                            strHTML = strHTML & "<Td ><Font size=1>" & strPoNo & "</Td>"
                            strHTML = strHTML & "<Td ><Font size=1>" & strDelDt & "</Td>"
                            strHTML = strHTML & "<Td ><Font size=1>" & strVendor & "</Td></TR>"

                        Else
                            strHTML = strHTML & "<Td align = center><Font size=1>X</Td>"
                            strHTML = strHTML & "<Td align = center><Font size=1>X</Td>"
                            strHTML = strHTML & "<Td align = center><Font size=1>X</Td></TR>"
                        End If
                    Else
                        strHTML = strHTML & "<Td align = center><Font size=1>X</Td>"
                        strHTML = strHTML & "<Td align = center><Font size=1>X</Td>"
                        strHTML = strHTML & "<Td align = center><Font size=1>X</Td></TR>"
                    End If
                    DRow = Nothing
                Next
                ' The trim table has the same 17-column layout as the fabric table, so the same
                ' colspan of 13 puts the trim total under Amount.
                strHTML = strHTML & "<TR><TD colSpan =13 align=Right><font size=1><strong> Total &nbsp;</Strong></font></TD>"
                strHTML = strHTML & "<TD align=Right><font size=1><Strong>" & Format(Val(dblFabTot), "#0.00") & "</Strong></font></TD>"
                strHTML = strHTML & "<td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></Table>"
            End If

            '<------------------------------------------------------ End of Trim Details -------------------------------------->

            strHTML = strHTML & "</Body></Html>"
            ' The writer is closed before the report form opens the file, so all buffered markup
            ' is on disk when the browser control reads it.
            srm.Write(strHTML)
            srm.Close()
            FSW.Close()

            ' A new frmReports window is created on each call and shown maximized, so repeated
            ' reports open separate windows.
            mfrmReports = New frmReports
            ' Navigate2 points the embedded browser at the same path the file stream just wrote
            ' to.
            mfrmReports.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            mfrmReports.WindowState = FormWindowState.Maximized
            mfrmReports.Show()
            mfrmReports.BringToFront()
        Catch ex As Exception
            ' Any failure while building, writing or showing the page closes whichever of the
            ' writer and file stream were opened, then shows the exception text. If the failure
            ' happens before the navigation step, no report window is opened.
            If srm IsNot Nothing Then srm.Close()
            If FSW IsNot Nothing Then FSW.Close()
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Order Review Report")
            Exit Sub
        End Try


    End Sub
#End Region


End Class
