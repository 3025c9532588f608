' Turns one work order's bill-of-material data into an HTML factory order sheet and saves it as
' Report.html under the common application data folder. BOMPrint drives the process: GetBOMDs
' fetches the work order from the web service as XML and converts it to a DataSet, BOMPrint names
' the tables, and then it appends sections from the string builders in order. GetBOMHeader must
' run before GetBOMFabric because it stores the short page-repeat header in Nextpagedetails, which
' GetBOMFabric reads. BOMPrint also sets ShowCons from a checkbox before the builders run. The
' form's Tag ("FBOM" or not) and several checkboxes choose which sections and columns appear.
Imports Target.WovenServ ' specific for web based service instead of Com+
Imports System.Text ' for Printing Report text format
Imports System.IO ' for Printing Report text format
Imports System.Xml
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports AxSHDocVw
Partial Public Class frmWO
    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' Sends the work order number, the fixed type "B" and a cancel-status flag to the service's
    ''' WorkOrderPrint call, and returns the reply as a DataSet. On any exception it shows the
    ''' message and returns Nothing, which BOMPrint treats as a signal to stop.
    ''' </summary>
    Private Function GetBOMDs(ByVal lngWoNO As Integer) As DataSet

        Dim xDoc As New XmlDocument, strXML As String
        Dim ds As New DataSet, ws As New WovenService
        Dim Sqlprm1 As New SqlParameter, Sqlprm2 As New SqlParameter, Sqlprm3 As New SqlParameter
        Dim Sqlprm(2) As SqlParameter

        With Sqlprm1
            .DbType = DbType.Int64
            .ParameterName = "@WONO"
            .Value = lngWoNO
        End With

        With Sqlprm2
            .DbType = DbType.String
            .ParameterName = "@Type"
            .Value = "B"
        End With

        ' "Y" when Show Cancel is ticked and "N" otherwise; this is sent to the service as the
        ' status filter.
        With Sqlprm3
            .DbType = DbType.String
            .ParameterName = "@Status"
            If chkShowCancel.Checked = True Then
                .Value = "Y"
            Else
                .Value = "N"
            End If
        End With
        Sqlprm(0) = Sqlprm1
        Sqlprm(1) = Sqlprm2
        Sqlprm(2) = Sqlprm3
        Try

            ' Only the parameter values reach the service; the SqlParameter objects serve as
            ' holders for those values.
            strXML = ws.WorkOrderPrint("WorkOrderRequest", Sqlprm1.Value, Sqlprm2.Value, Sqlprm3.Value).OuterXml()
            xDoc.LoadXml(strXML)
            ds = cnvtToDs(xDoc)
        Catch ex As Exception
            ' The function has not assigned its result at this point, so it returns Nothing.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try

        ' The DataSet handed back to the caller is the one GetDataSet builds from the raw XML
        ' text, so it replaces the result of cnvtToDs.
        ds = GetDataSet(strXML, "")
        GetBOMDs = ds


    End Function

    ''' <summary>
    ''' Renders the work order header table from row 0 of the "Header" table. The table must
    ''' therefore hold at least one row, or the indexer throws.
    ''' </summary>
    Private Function GetBOMHeader(ByVal BOMDs As DataSet) As String
        Dim str As StringBuilder
        Dim row As DataRow

        str = New StringBuilder

        row = BOMDs.Tables("Header").Rows(0)

        str.Append("<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>")

        str.Append("<TR bordercolordark=White bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>WO No </FONT> </TD> ")
        str.Append(" <TD> <Font Face=Verdana size=1> " & Val(txtReqNo.Text) & "&nbsp; </FONT> </TD> ")
        str.Append("<TD> <Font Face=Verdana size=1 Color=Black>Ipo. No. </FONT> </TD>")
        str.Append(" <TD> <Font Face=Verdana size=1> " & Trim(row.Item("IpoNo")) & "&nbsp;</FONT> </TD> </TR>")

        ' The Buyer checkbox decides whether the buyer name or the buyer short code is shown.
        If ChkBuyer.Checked Then
            str.Append("<TR bordercolordark=White bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Buyer </FONT> </TD> ")
            str.Append(" <TD> <Font Face=Verdana size=1> " & Trim(row.Item("Buyer")) & "&nbsp; </FONT> </TD> ")
        Else
            str.Append("<TR bordercolordark=White bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Buyer ShCode </FONT> </TD> ")
            str.Append(" <TD> <Font Face=Verdana size=1> " & Trim(row.Item("ShCode")) & "&nbsp; </FONT> </TD> ")
        End If

        str.Append("<TD> <Font Face=Verdana size=1 Color=Black>Style/ArtNO </FONT> </TD>")
        ' If either Style or ArtNo has text, both are printed with a slash between them. For
        ' example, Style "S1" with an empty ArtNo prints "S1/". If both are empty, the cell is
        ' left blank.
        If Trim(row.Item("Style")).Length > 0 Or Trim(row.Item("ArtNo")).Length > 0 Then

            str.Append(" <TD> <Font Face=Verdana size=1> " & Trim(row.Item("Style")) & "/" & Trim(row.Item("ArtNo")) & "&nbsp;</FONT> </TD> </TR>")
        Else
            str.Append(" <TD> <Font Face=Verdana size=1>&nbsp;</FONT> </TD> </TR>")
        End If

        ' Saves only the first two header rows, closed with their own </Table>, as
        ' Nextpagedetails. GetBOMFabric repeats this shorter header on its continuation page.
        Nextpagedetails = str.ToString() & "</Table>"
        str.Append("<TR bordercolordark=White bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>OrderNo</FONT> </TD> ")
        str.Append(" <TD> <Font Face=Verdana size=1> " & Trim(row.Item("OrderNo")) & "&nbsp; </FONT> </TD> ")
        str.Append("<TD> <Font Face=Verdana size=1 Color=Black>Garment </FONT> </TD>")
        str.Append(" <TD> <Font Face=Verdana size=1> " & Trim(txtGarDesc.Text) & "&nbsp;</FONT> </TD> </TR>")

        str.Append("<TR bordercolordark=White bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Issued Date  </FONT> </TD> ")
        ' The issued date is always today's date. The WO date is parsed from the sample date
        ' textbox, so text that is not a date makes CDate throw.
        str.Append(" <TD> <Font Face=Verdana size=1> " & Today & "&nbsp; </FONT> </TD> ")
        str.Append("<TD> <Font Face=Verdana size=1 Color=Black> WODate </FONT> </TD>")
        str.Append(" <TD> <Font Face=Verdana size=1> " & CDate(txtSampDt.Text) & "&nbsp;</FONT> </TD> </TR>")

        str.Append("<TR bordercolordark=White bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Country</FONT> </TD> ")
        str.Append(" <TD> <Font Face=Verdana size=1> " & Trim(row.Item("Country")) & "&nbsp; </FONT> </TD> ")
        ' When Delivery Date is not ticked, two blank cells take the place of the label and value
        ' so the row keeps four columns.
        If chkDelDt.Checked Then
            str.Append("<TD> <Font Face=Verdana size=1 Color=Black>Delivery Date </FONT> </TD>")
            str.Append(" <TD> <Font Face=Verdana size=1> " & CDate(row.Item("DelDt")) & "&nbsp;</FONT> </TD> </TR>")
        Else
            str.Append("<TD> <Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>")
            str.Append(" <TD> <Font Face=Verdana size=1>&nbsp;</FONT> </TD> </TR>")
        End If

        str.Append("<TR bordercolordark=White bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Detailed GarmentDesc</FONT> </TD> ")
        str.Append(" <TD ColSpan=3> <Font Face=Verdana size=1> " & Trim(row.Item("DtlGarmentDesc")) & "&nbsp; </FONT> </TD></TR> ")

        str.Append(" </Table><P></P>")

        GetBOMHeader = str.ToString()
        row = Nothing
    End Function
    ''' <summary>
    ''' Builds a standalone HTML page listing the amendment history rows from the "AmendHistory"
    ''' table.
    ''' </summary>
    Private Function GetAmendList(ByVal BOMDs As DataSet) As String
        Dim str As StringBuilder

        str = New StringBuilder
        str.Append("<Html><Body>")
        str.Append("<H5 Align=Center > <Font Face=Verdana> Amendment History</Font></H5>")
        str.Append("<table width=675 border=1 bordercolorlight=gray bordercolordark=white CellSpacing  = 0>")
        str.Append("<tr bordercolordark=White bordercolorlight=Gray>")
        str.Append("<td Width=2%><Font Face=Verdana size=1 color=Black>SlNo</font></td>")
        str.Append("<td Width=2%><Font Face=Verdana size=1 color=Black>AmendOn</font></td>")
        str.Append("<td Width=64%><Font Face=Verdana size=1 color=Black>Remarks</font></td>")
        str.Append("<td Width=30%><Font Face=Verdana size=1 color=Black>AmendBy</font></td>")
        str.Append("</tr>")
        For i As Integer = 0 To BOMDs.Tables("AmendHistory").Rows.Count - 1
            ' Rows whose AmendId evaluates to 0 through Val are skipped. Val also returns 0 for
            ' blank or non-numeric text.
            If Val(BOMDs.Tables("AmendHistory").Rows(i)("AmendId")) <> 0 Then
                str.Append("<tr bordercolordark=White bordercolorlight=Gray>")
                ' SlNo prints the zero-based row index rather than a count of printed rows. If row
                ' 0 is skipped, numbering starts at 1, and gaps appear wherever rows are skipped.
                str.Append("<td><Font Face=Verdana size=1 color=Black>&nbsp;" & i & "</td>")
                str.Append("<td><Font Face=Verdana size=1 color=Black>" & BOMDs.Tables("AmendHistory").Rows(i)("AmendOn") & "&nbsp;</td>")
                str.Append("<td><Font Face=Verdana size=1 color=Black>" & BOMDs.Tables("AmendHistory").Rows(i)("Remarks") & "&nbsp;</td>")
                str.Append("<td><Font Face=Verdana size=1 color=Black>" & BOMDs.Tables("AmendHistory").Rows(i)("AmendBy") & "&nbsp;</td>")
                str.Append("</tr>")
            End If
        Next

        str.Append("</table>")
        str.Append("</body>")
        str.Append("</html>")

        Return str.ToString

    End Function

    ''' <summary>
    ''' Returns the packing instructions section only when Packing is ticked. Any exception is
    ''' swallowed, and the text built up to that point is returned. For example, if there is no
    ''' "Pack" table, only the heading comes back.
    ''' </summary>
    Private Function GetBOMInst(ByVal BOMDs As DataSet) As String

        Dim str As StringBuilder, I As Integer
        str = New StringBuilder

        Try

            If chkPack.Checked Then
                str.Append("<H6>Packing Instruction Details: </H6>")
                ' Needs at least two rows and a first column named Ins1, compared without regard
                ' to case. The loop starts at row 1, so row 0 is never printed, and each printed
                ' line takes its text from the Ins2 column.
                If BOMDs.Tables("Pack").Rows.Count > 1 Then
                    If LCase(BOMDs.Tables("Pack").Columns(0).ColumnName) = LCase("Ins1") Then
                        str.Append("<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>")
                        str.Append("<TR> <TD> <Font Face=Verdana size=1 color=Black>Instructions</FONT> </TD></TR> ")
                        For I = 1 To BOMDs.Tables("Pack").Rows.Count - 1
                            With BOMDs.Tables("Pack").Rows(I)
                                str.Append("<TR bordercolordark=White bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("Ins2")) & " </FONT> </TD></TR> ")
                            End With
                        Next
                        str.Append(" </Table><P></P>")
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
        Return str.ToString

    End Function
    ''' <summary>
    ''' Builds the fabric details table from "AssortCountDtl". For a final BOM (Tag "FBOM") it uses
    ''' actual consumption and actual totals; otherwise it uses the plain Cons and TotalQty columns.
    ''' </summary>
    Private Function GetBOMFabric(ByVal BOMDs As DataSet) As String

        Dim i As Long = 0
        Dim j As Long = 0
        Dim str As StringBuilder
        Dim row As DataRow

        str = New StringBuilder

        ' For a final BOM, a page break is added only if Page Break is ticked, and the title is
        ' followed by the saved Nextpagedetails header. The raw material variant always breaks the
        ' page and has no repeated header.
        If Tag = "FBOM" Then
            If chkPageBrk.Checked Then str.Append("<P STYLE=""page-break-after:always""><font Size=1 face=verdana>Final Bill of Material Contined On Next Page</p>")
            str.Append("<H5 Align=Center > <Font Face=Verdana> Final Bill Of Material</Font></H5>")
            str.Append(Nextpagedetails)
            str.Append("<h6><U><B>Fabric Details</B></U></h6>")
        Else
            str.Append("<P STYLE=""page-break-after:always""><font Size=1 face=verdana>Raw Material Status Contined On Next Page</p>")
            str.Append("<H5 Align=Center > <Font Face=Verdana> Raw Material Details </Font></H5>")
            str.Append("<h6><U><B>Fabric Details</B></U></h6>")
        End If
        Try

            ' The table is rendered only when the DataTable has rows and its first column is named
            ' ItemType. In every other case the method returns just the headings.
            If BOMDs.Tables("AssortCountDtl").Rows.Count <> 0 Then
                If LCase(BOMDs.Tables("AssortCountDtl").Columns(0).ColumnName) = LCase("ItemType") Then
                    str.Append("<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>")

                    str.Append("<TR bordercolordark=White bordercolorlight=Gray><TD Align=Center> <Font Face=Verdana size=1 color=Black>Quality</FONT> </TD> ")
                    str.Append("<TD Align=Center> <Font Face=Verdana size=1 color=Black>Count Constructinos</FONT> </TD> ")
                    str.Append("<TD> <Font Face=Verdana size=1 color=Black>Color/Design</FONT> </TD> ")
                    str.Append("<TD Align=Center> <Font Face=Verdana size=1 color=Black>Reference</FONT> </TD> ")
                    str.Append("<TD> <Font Face=Verdana size=1 color=Black>Width</FONT> </TD>")
                    str.Append("<TD> <Font Face=Verdana size=1 color=Black>Position</FONT> </TD> ")
                    ' The optional EstCons and Cons headers depend on the same ShowConsEst and
                    ' ShowCons flags as the data cells below, so header and data columns stay
                    ' aligned.
                    If Tag = "FBOM" Then
                        If ShowConsEst Then str.Append("<TD> <Font Face=Verdana size=1 color=Black>EstCons</Font></TD> ")
                        If ShowCons Then str.Append("<TD> <Font Face=Verdana size=1 color=Black>Cons</Font></TD> ")
                        str.Append("<TD> <Font Face=Verdana size=1 color=Black>Order</FONT></TD> ")
                        str.Append("<TD> <Font Face=Verdana size=1 color=Black>Required</FONT></TD> ")
                    Else
                        If ShowConsEst Then str.Append("<TD> <Font Face=Verdana size=1 color=Black>EstCons</Font></TD> ")
                        If ShowCons Then str.Append("<TD> <Font Face=Verdana size=1 color=Black>Cons</Font></TD> ")
                        str.Append("<TD> <Font Face=Verdana size=1 color=Black>Order</FONT></TD> ")
                        str.Append("<TD> <Font Face=Verdana size=1 color=Black>Required</FONT></TD> ")
                    End If
                    str.Append("<TD> <Font Face=Verdana size=1 color=Black>Unit</FONT></TD></TR> ")

                    For i = 0 To BOMDs.Tables("AssortCountDtl").Rows.Count - 1
                        row = BOMDs.Tables("AssortCountDtl").Rows(i)
                        str.Append(" <TD> <Font Face=Verdana size=1 color=Black>" & Trim(row.Item("Content")) & " " & Trim(row.Item("WeavenType")) & "&nbsp;</FONT> </TD> ")
                        str.Append("<TD> <Font Face=Verdana size=1 color=Black>" & Trim(row.Item("Counts")) & "&nbsp;</FONT> </TD> ")
                        str.Append("<TD> <Font Face=Verdana size=1 color=Black>" & Trim(row.Item("Color")) & "&nbsp;</FONT> </TD> ")
                        str.Append("<TD> <Font Face=Verdana size=1 color=Black>" & Trim(row.Item("Reference")) & "&nbsp;</FONT> </TD> ")
                        str.Append("<TD> <Font Face=Verdana size=1 color=Black>" & Trim(row.Item("Width")) & "&nbsp;</FONT> </TD> ")
                        str.Append("<TD> <Font Face=Verdana size=1 color=Black>" & Trim(row.Item("Position")) & "&nbsp;</FONT> </TD> ")
                        If Tag = "FBOM" Then
                            ' Val turns the cell into a number before formatting. For example,
                            ' "1.2" becomes "1.200" with #0.000, and "12.5" becomes "12.50" with
                            ' #0.00 further down.
                            If ShowConsEst Then str.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(row.Item("EstCons")), "#0.000") & "&nbsp;</FONT> </TD> ")
                            If ShowCons Then str.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(row.Item("ActCons")), "#0.000") & "&nbsp;</FONT> </TD> ")
                            str.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(row.Item("QtyPcs")) & "&nbsp;</FONT> </TD> ")
                            str.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(row.Item("ActTotalQty")), "#0.00") & "&nbsp;</FONT> </TD> ")

                        Else
                            If ShowConsEst Then str.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(row.Item("EstCons")), "#0.000") & "&nbsp;</FONT> </TD> ")
                            If ShowCons Then str.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(row.Item("Cons")), "#0.000") & "&nbsp;</FONT> </TD> ")
                            str.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Val(row.Item("QtyPcs")) & "&nbsp;</FONT> </TD> ")
                            str.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black>" & Format(Val(row.Item("TotalQty")), "#0.00") & "&nbsp;</FONT> </TD> ")
                        End If

                        str.Append("<TD> <Font Face=Verdana size=1 color=Black>" & Trim(row.Item("unit")) & "&nbsp;</FONT> </TD></TR> ")
                        row = Nothing
                    Next
                    str.Append(" </Table><P></P>")
                End If
            End If


        Catch ex As Exception
        End Try

        Return str.ToString

    End Function

    ''' <summary>
    ''' Produces the whole report file for one work order. It fetches the data, names the tables,
    ''' writes the title, address, header and assortment sections, then the instructions and
    ''' signature block, and finally writes Report.html.
    ''' </summary>
    Private Sub BOMPrint(ByVal lngWONO As Integer)

        Dim Temp As DataSet, fs As FileStream = Nothing, sw As StreamWriter = Nothing
        Dim str As StringBuilder

        ' GetBOMFabric reads ShowCons, so it has to be set before any section is built.
        ShowCons = ChkShwCo.Checked
        str = New StringBuilder
        Temp = New DataSet
        ' Because Actual is forced on here, the non-assorted path always tries GetWOAssortDet.
        ChkActual.Checked = True
        Temp = GetBOMDs(lngWONO)
        ' GetBOMDs has already shown the error when it returns Nothing.
        If Temp Is Nothing Then Exit Sub

        ' A service-side failure arrives as an "Error" table, and its first row carries the
        ' message to show.
        If Temp.Tables.Contains("Error") Then
            MsgBox(Temp.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        If Temp.Tables.Count > 0 Then
            ' Tables arrive in pairs: the first cell of each even-numbered table holds the name
            ' for the table that follows. For example, if table 0 holds "Header", table 1 becomes
            ' "Header", which is how GetBOMHeader finds it. This loop assumes an even table count.
            For i As Integer = 0 To Temp.Tables.Count - 1 Step 2
                Temp.Tables(i + 1).TableName = Temp.Tables(i).Rows(0).Item(0)
            Next
        End If
        '****For Printing Repot in text format******
        If File.Exists(Application.CommonAppDataPath & "\Report.html") Then
            ' Removes the previous report so each run starts from a fresh file.
            File.Delete(Application.CommonAppDataPath & "\Report.html")
        End If

        ' The HTML is collected in memory and written in one call at the end. Any exception while
        ' building leaves Report.html empty and shows the error message.
        Try
            fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            sw = New StreamWriter(fs)

            str.Append(" <Html><Body>")
            str.Append("<STYLE TYPE=""text/css"">" & vbCrLf)
            str.Append("td {Font:0.3cm ""Verdana""; }" & vbCrLf)
            str.Append("</Style>")
            ' Assorted format (index 1) applies only to a final BOM. A non-assorted final BOM pads
            ' its title with spaces, while other work orders use a centred title.
            If Tag = "FBOM" And cmbFormat.SelectedIndex = 1 Then ' Assorted Colours
                str.Append("<H4 Align=Center > <Font Face=Verdana> Main Factory Order Sheet (Assorted)</Font></H4>")
            Else
                If Tag = "FBOM" Then
                    str.Append("<H5> <Font Face=Verdana> ")
                    str.Append("&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;")
                    str.Append("&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;")
                    str.Append(" Factory Order Sheet Details</Font></H5>")
                Else
                    str.Append("<H5 Align=Center > <Font Face=Verdana> Factory Order Sheet Details</Font></H5>")
                End If
            End If
            str.Append(GetWOAddress(Temp))
            ' GetBOMHeader has to run before any section that reads Nextpagedetails.
            str.Append(GetBOMHeader(Temp))
            If Tag = "FBOM" And cmbFormat.SelectedIndex = 1 Then ' Assorted Colours
                str.Append(Assort(Temp))

            Else
                ' Each assortment section is wrapped in its own empty catch. If one of them fails,
                ' that section is left out and the rest of the report is still written.
                Try
                    If ChkActual.Checked Then str.Append(GetWOAssortDet(Temp))

                Catch ex As Exception
                End Try
                If ChkAllow.Checked Then
                    Try
                        str.Append(GetWOAssortAllowDet(Temp))
                    Catch ex As Exception
                    End Try
                End If
            End If
            ' GetBOMInst swallows its own errors, so it always adds at least an empty string.
            str.Append(GetBOMInst(Temp))

            str.Append("<TABLE border=0 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray> ")

            str.Append("<TR bordercolordark=White bordercolorlight=Gray><TD Align=Left> <Font Face=Verdana size=1 color=Black>Signature of Merchandiser </FONT> </TD> ")
            str.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black>Signature of Production Manager </FONT> </TD></TR> ")
            str.Append(" <TR bordercolordark=White bordercolorlight=Gray><TD>&nbsp;</TD></TR>")
            ' The merchandiser line shows the logged-in user name, and the opposite cell names the
            ' company from the form.
            str.Append("<TR bordercolordark=White bordercolorlight=Gray><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(gblUserDet.strUserName) & " </FONT> </TD> ")
            str.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black> For " & Trim(txtCompany.Text) & " </FONT> </TD></TR> ")
            str.Append("</Table><P></P>")
            str.Append("<TABLE border=0 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray> ")
            str.Append("<TR bordercolordark=White bordercolorlight=Gray><TD Align=Right> <Font Face=Verdana size=1 color=Black>Authorised Signatory</FONT></TD></TR> ")
            str.Append("</Table><P></P>")
            str.Append("<Table border =0 width = 675><TR bordercolordark=White bordercolorlight=Gray><td width = 50% align = left ><b>Checked By</b></td><td width = 50% align =right><b>Received By</b></td></tr></table>")

            str.Append("</Body></Html>")

            sw.Write(str.ToString)

        Catch ex As Exception

            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        Finally
            ' Closing the writer first flushes the buffered text to the file. Closing the
            ' FileStream afterwards is harmless if the writer has already closed it.
            If sw IsNot Nothing Then sw.Close()
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub

#End Region
End Class
