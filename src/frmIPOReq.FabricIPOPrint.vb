' Builds HTML report fragments for the IPO requisition form. SizeWise turns the paired tables
' returned by GetSizeDs into one size-by-colour grid per item description, with row, column and
' grand totals, and returns the markup as a string. FabIPOPrint reads the form's option controls
' and calls the FabricRequestIPO procedure through the WovenService web service. It converts the
' XML reply into a DataSet with cnvtToDs and writes a complete page to Report.html under the
' common application data folder. That page joins a header block, the fabric rows from PrintFabric
' and a footer taken from the form's text boxes, and is then shown in a new frmReports window.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class frmIPOReq
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the Sizewise HTML, or Nothing when the data set reports an error, has no tables or
    ''' lacks a Detail table; only the error case shows a message box.
    ''' </summary>
    Private Function SizeWise() As String
        Dim dsL As New DataSet
        dsL = GetSizeDs()
        Dim sb As New System.Text.StringBuilder

        ' An Error table means the fetch failed, so its first row's Message is shown and nothing
        ' is returned.
        If dsL.Tables.Contains("Error") Then
            MsgBox(dsL.Tables("Error").Rows(0)("Message"))
            Exit Function
        End If

        If dsL.Tables.Count = 0 Then
            Exit Function
        End If

        ' Tables arrive in pairs: the even-indexed table holds a name in its first cell and the
        ' next table holds the data, so table 1 is named from table 0, table 3 from table 2, and
        ' so on. Each step reads tblct + 1, so the loop needs an even table count.
        For tblct As Integer = 0 To dsL.Tables.Count - 1 Step 2

            dsL.Tables(tblct + 1).TableName = dsL.Tables(tblct).Rows(0)(0)
        Next

        ' Later lookups use the names ItemDesc, GrSize, ItSize, Color and Detail given by the
        ' renaming above; only Detail is checked before use.
        If Not dsL.Tables.Contains("Detail") Then Exit Function
        sb.Append("<h5><u>Sizewise</u></h5>")
        ' SizeDet lists the grid's columns as (GrSize, ItSize) pairs; slot 0 stays empty and
        ' entries are appended from index 1, which is why later loops run 1 To GrCounter.
        Dim SizeDet(0) As frmIPOReq.SizeDetail
        Dim s As String
        Dim lct As Integer
        Dim Itemdesc As String
        Dim Grsizes As DataRow()
        Dim ItSize As DataRow()
        Dim color As DataRow()
        Dim tmpdr As DataRow()
        Dim ItemSizeR As DataRow()
        Dim CRow As DataRow

        Dim selGrSize As DataRow()
        Dim Est As Double
        Dim ColorAmmt As Double
        Dim TotalColor As Double
        Dim GsCounter As Integer
        Dim GrCounter As Integer
        Dim GrColCounter As Integer
        Dim GrColSizeCounter As Integer

        Dim gscountercnt As Integer
        Dim grcountercnt As Integer
        Dim grcolcountercnt As Integer
        Dim grcolsizecountercnt As Integer

        'For each Item 
        For lct = 0 To dsL.Tables("ItemDesc").Rows.Count - 1
            ' Reset for each item so columns from the previous item do not carry over; Est
            ' collects this item's grand total.
            ReDim SizeDet(0)
            Est = 0
            'ItemDesc selection
            Itemdesc = dsL.Tables("ItemDesc").Rows(lct)("Itemdesc")

            ' Single quotes in the description are doubled so the DataTable.Select filter stays a
            ' valid string literal.
            GrSizes = dsL.Tables("GrSize").Select("ItemDesc = '" & Replace(Itemdesc, "'", "''") & "'")
            ItSize = dsL.Tables("ItSize").Select("ItemDesc = '" & Replace(Itemdesc, "'", "''") & "'")
            color = dsL.Tables("Color").Select("ItemDesc = '" & Replace(Itemdesc, "'", "''") & "'")

            ' An item gets a grid only if it has at least one item-size row and at least one
            ' colour row.
            If ItSize.Length > 0 And color.Length > 0 Then
                ' GrCounter, the number of ItSize rows for the item, is the number of data
                ' columns; GrColCounter is the number of colour rows.
                GsCounter = GrSizes.Length
                GrCounter = ItSize.Length
                GrColCounter = color.Length

                sb.Append("<br><TABLE border=1 cellspacing = 0 cellPadding=0 height =5  bordercolordark=white bordercolorlight=gray> ")

                sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                ' The title cell spans the label column, the GrCounter size columns and the Total
                ' column.
                sb.Append("<td colspan = " & GrCounter + 2 & "><b>" & txtItCode.Text & " - " & Itemdesc & "</b></td>")
                sb.Append("</tr>")

                sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                sb.Append("<td><b> <Font Face=Verdana size=1> GrSizes</b></td>")

                ' Each group size heads as many columns as it has item sizes; e.g. group size M
                ' with item sizes 32 and 34 and L with 36 give SizeDet(1)=M/32, SizeDet(2)=M/34,
                ' SizeDet(3)=L/36, with M spanning two columns and L one.
                For gscountercnt = 0 To GsCounter - 1
                    ItemSizeR = dsL.Tables("ItSize").Select(" ASize = '" & GrSizes(gscountercnt)("ASize") & "' and ItemDesc = '" & Replace(Itemdesc, "'", "''") & "'")

                    sb.Append("<td width = 50 colspan = " & ItemSizeR.Length & "><b> <Font Face=Verdana size=1> " & GrSizes(gscountercnt)("ASize") & "</b></td>")

                    ReDim Preserve SizeDet(UBound(SizeDet) + 1)
                    SizeDet(UBound(SizeDet)).GrSize = GrSizes(gscountercnt)("ASize")
                    ' The first matching item size is added outside the inner loop, which
                    ' therefore starts at 1; ItemSizeR needs at least one row at this point.
                    SizeDet(UBound(SizeDet)).ItSize = ItemSizeR(0)("ItSize")

                    For Grcolsizecountercnt = 1 To ItemSizeR.Length - 1
                        ReDim Preserve SizeDet(UBound(SizeDet) + 1)
                        SizeDet(UBound(SizeDet)).GrSize = GrSizes(gscountercnt)("ASize")
                        SizeDet(UBound(SizeDet)).ItSize = ItemSizeR(Grcolsizecountercnt)("ItSize")
                    Next

                Next
                sb.Append("<td width = 50> <b><Font Face=Verdana size=1> Total</b></td>")
                sb.Append("</tr>")

                sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                sb.Append("<td> <b><Font Face=Verdana size=1> GrCol/ItColor V ItSize - ></b></td>")
                ' Second header row prints each column's item size in SizeDet order, so the
                ' columns line up under the group-size spans above; this relies on the SizeDet
                ' entries built above numbering GrCounter.
                For grcountercnt = 1 To GrCounter

                    sb.Append("<td><b> <Font Face=Verdana size=1> " & SizeDet(grcountercnt).ItSize & "&nbsp;</b></td>")
                Next
                sb.Append("<td><b> <Font Face=Verdana size=1> &nbsp;</b></td>")

                sb.Append("</tr>")
                ' One running total per size column, indexed from 0 while SizeDet is indexed from
                ' 1.
                Dim ArColorTotal(GrCounter) As Double
                ' One grid row per colour pair; TotalColor is that row's sum.
                For grcolcountercnt = 0 To GrColCounter - 1

                    Dim Grcol As String = color(grcolcountercnt)("Color")
                    Dim ItCol As String = color(grcolcountercnt)("ItColor")

                    TotalColor = 0
                    sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                    sb.Append("<td> <Font Face=Verdana size=1> " & Grcol & "/" & ItCol & "</td>")


                    For grcountercnt = 1 To GrCounter


                        Dim GrSize As String = SizeDet(grcountercnt).GrSize
                        Dim ItmSize As String = SizeDet(grcountercnt).ItSize

                        ' The cell's value is the est of the first Detail row matching all five
                        ' keys; only the item description is quote-escaped in this filter.
                        selGrSize = dsL.Tables("Detail").Select("ASize = '" & GrSize & "' and ItSize = '" & ItmSize & "' and Color = '" & Grcol & "' and ItColor = '" & ItCol & "' and ItemDesc = '" & Replace(Itemdesc, "'", "''") & "'")

                        If selGrSize.Length > 0 Then
                            ' The cell is shown rounded to a whole number with Format "#0", while
                            ' the totals add the unrounded value, so cells of 10.4 and 10.4 show
                            ' 10 and 10 but total 20.8.
                            sb.Append("<td align = right> <Font Face=Verdana size=1> " & Format(Val(selGrSize(0)("est")), "#0") & "</td>")
                            Est += selGrSize(0)("est")
                            ArColorTotal(grcountercnt - 1) += selGrSize(0)("est")
                            TotalColor += selGrSize(0)("est")
                        Else
                            ' A missing combination shows an empty cell and adds nothing to any
                            ' total.
                            sb.Append("<td> <Font Face=Verdana size=1> &nbsp;</td>")
                        End If
                    Next
                    sb.Append("<td align = right> <Font Face=Verdana size=1> <b>" & TotalColor & "</b></td>")
                    sb.Append("</tr>")
                Next
                sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                sb.Append("<td><b> <Font Face=Verdana size=1> Total<b></td>")
                ' Totals row: the column sums from ArColorTotal, then Est, which equals the sum of
                ' all cells in the grid.
                For GrColSizeCounter = 0 To GrCounter - 1

                    sb.Append("<td align = right> <Font Face=Verdana size=1> <b>" & ArColorTotal(GrColSizeCounter) & "</b></td>")

                Next
                sb.Append("<td align = right> <Font Face=Verdana size=1> <b>" & Est & "</b></td>")
                sb.Append("</tr>")
                sb.Append("</table>")
            End If
        Next
        ' Items without sizes or colours add nothing, so the result can hold only the Sizewise
        ' heading.
        SizeWise = sb.ToString
    End Function

    ''' <summary>
    ''' Builds and displays the fabric requisition report for the IPO number in txtIpoNo; the header
    ''' and order lists read tables that the procedure call fills, so the steps run in this order.
    ''' </summary>
    Private Sub FabIPOPrint()
        Dim dsIpoRep As New DataSet

        Dim sqlparam1 As New WovenServ.SqlParameter
        Dim sqlparam2 As New WovenServ.SqlParameter
        Dim sqlparam3 As New WovenServ.SqlParameter
        Dim sqlparam4 As New WovenServ.SqlParameter

        Dim Wndesp As WovenServ.WovenService = New WovenServ.WovenService
        Dim coll() As WovenServ.SqlParameter
        Dim xmlStr As String
        Dim doc As New System.Xml.XmlDocument
        Dim Conseditem As DataTable
        Dim str As String

        Dim TypeFlag As Integer
        Dim strCond As String

        ' TypeFlag is 1 when chkColor is ticked, 0 otherwise, and goes to the procedure as
        ' @intType.
        If chkColor.Checked Then
            TypeFlag = 1
        ElseIf chkColor.Checked = False Then
            TypeFlag = 0
        End If

        ' strCond collects filter text on S.Source and S.Approved and is passed whole as @strCond;
        ' each fragment begins with And, and when neither source option is set ' And 1=1' adds no
        ' restriction.
        If OptLocal.Checked = True Then
            strCond += " And S.Source='Local'"
        ElseIf optimported.Checked = True Then
            strCond += " And S.Source='Imported'"
        Else
            strCond += " And 1=1"
        End If

        If RbtnApproved.Checked = True Then
            strCond += " and S.Approved = 'Y' "
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            sqlparam1.ParameterName = "@IPONO"
            sqlparam1.DbType = WovenServ.DbType.Int64
            ' Val turns non-numeric text into 0, so an invalid IPO number is sent as 0 rather than
            ' raising an error.
            sqlparam1.Value = Val(txtIpoNo.Text)

            sqlparam2.ParameterName = "@intType"
            sqlparam2.DbType = WovenServ.DbType.Int64
            sqlparam2.Value = TypeFlag

            sqlparam3.ParameterName = "@strCond"
            sqlparam3.DbType = WovenServ.DbType.String
            sqlparam3.Value = strCond

            sqlparam4.ParameterName = "@ShowCons"
            sqlparam4.DbType = WovenServ.DbType.String
            If chkShowCons.Checked = True Then
                sqlparam4.Value = "Y"
            Else
                sqlparam4.Value = "N"
            End If

            ' The four parameters are passed to the service together in one array.
            ReDim coll(3)
            coll(0) = sqlparam1
            coll(1) = sqlparam2
            coll(2) = sqlparam3
            coll(3) = sqlparam4

            ' The service returns an XML node; its OuterXml is reloaded into a fresh XmlDocument
            ' and converted to a DataSet by cnvtToDs.
            xmlStr = Wndesp.FillDatasetFromProcedure("FabricRequestIPO", coll).OuterXml
            doc = New System.Xml.XmlDocument

            doc.LoadXml(xmlStr)

            dsIpoRep = cnvtToDs(doc)
        Catch excep As Exception
            Me.Cursor = Cursors.Default
            MsgBox(excep.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, Text)
            Exit Sub
        End Try

        If dsIpoRep.Tables.Contains("Error") Then
            Me.Cursor = Cursors.Default
            MsgBox(dsIpoRep.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, Text)
            Exit Sub

        End If
        ' Fewer than four tables is reported as no records, since table 0 gives the header, table
        ' 2 the order numbers and table 3 the styles.
        If dsIpoRep.Tables.Count < 4 Then
            Me.Cursor = Cursors.Default
            MsgBox("Records not found", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, Text)
            Exit Sub
        End If
        Me.Cursor = Cursors.Default

        Conseditem = New DataTable


        ' An existing Report.html is deleted before the new one is written; FileMode.Create below
        ' would also replace it.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then Kill(Application.CommonAppDataPath & "\Report.html")
        Dim dr1 As DataRow
        Dim dr2 As DataRow
        Dim OrderNo As String
        Dim Style As String


        Try


            ' Order numbers from table 2 and styles from table 3 are each joined with a trailing
            ' comma; any error in these loops is ignored and leaves the lists as far as they got.
            For lcou2 = 0 To dsIpoRep.Tables(2).Rows.Count - 1
                dr1 = dsIpoRep.Tables(2).Rows(lcou2)
                OrderNo += Trim(dr1("OrderNO")) & ","
                dr1 = Nothing

            Next
            For lcou2 = 0 To dsIpoRep.Tables(3).Rows.Count - 1
                dr2 = dsIpoRep.Tables(3).Rows(lcou2)
                Style += Trim(dr2("Style")) & ","
                dr2 = Nothing

            Next

        Catch ex As Exception

        End Try
        ' Drops the last comma, so 'A1,B2,' becomes 'A1,B2'. With no rows the string stays
        ' Nothing, Trim gives an empty string, and this step is skipped.
        If Trim(OrderNo).Length > 0 Then
            OrderNo = Mid(Trim(OrderNo), 1, Len(Trim(OrderNo)) - 1)
        End If

        If Trim(Style).Length > 0 Then
            Style = Mid(Trim(Style), 1, Len(Trim(Style)) - 1)
        End If

        Dim myfilestream As FileStream
        Dim streamwriter1 As StreamWriter
        Try
            ' The page is written in five parts, in order: header, IPO details, fabric table,
            ' footer and closing tags.
            myfilestream = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            streamwriter1 = New StreamWriter(myfilestream)
            Dim strHeader As String
            Dim strFabDet As String
            Dim strfooter As String
            Dim strmain As String

            Dim PrintFabDet As String


            strHeader = ""

            strHeader += " <Html><Body>"
            strHeader += "<H4 Align=Center > <Font Face=Verdana> Fabric IPO Wise Requisition</Font></H4>"

            If dsIpoRep.Tables.Count <> 0 Then
                ' IPO details come from the first row of table 0, plus the joined order numbers
                ' and styles; CDate renders IPODT using the current culture.
                With dsIpoRep.Tables(0).Rows(0)
                    strFabDet += "<TABLE border=1 cellspacing = 0 cellPadding=0 height =5 width=700 bordercolordark=white bordercolorlight=gray>"

                    strFabDet += "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Company </FONT> </TD> "
                    strFabDet += " <TD> <Font Face=Verdana size=1> " & Trim(.Item("Company")) & " </FONT> </TD> "

                    strFabDet += "<TD> <Font Face=Verdana size=1 Color=Black>Ipo No/Date </FONT> </TD>"
                    strFabDet += " <TD> <Font Face=Verdana size=1> " & Val(.Item("IpoNo")) & "-" & CDate(.Item("IPODT")) & " </FONT> </TD> </TR>"

                    strFabDet += "<TR bordercolordark=White  bordercolorlight=Gray height=5> <TD> <Font Face=Verdana size=1 color=Black>Buyer </FONT> </TD> "
                    strFabDet += " <TD> <Font Face=Verdana size=1> " & Trim(.Item("Buyer")) & " </FONT> </TD> "

                    strFabDet += "<TD> <Font Face=Verdana size=1 Color=Black>TotalQty</FONT> </TD>"
                    strFabDet += " <TD> <Font Face=Verdana size=1> " & Val(.Item("TotalQty")) & "</FONT> </TD> </TR>"

                    strFabDet += "<TR bordercolordark=White  bordercolorlight=Gray height=5> <TD> <Font Face=Verdana size=1 color=Black>ORderNO </FONT> </TD> "
                    strFabDet += " <TD> <Font Face=Verdana size=1> " & Trim(OrderNo) & " </FONT> </TD> "

                    strFabDet += "<TD> <Font Face=Verdana size=1 Color=Black>Style/ArtNo</FONT> </TD>"
                    strFabDet += " <TD> <Font Face=Verdana size=1> " & Trim(Style) & "</FONT> </TD> </TR>"

                    strFabDet += " </Table><P></P>"

                End With
            End If
            Try
                PrintFabDet += "<TABLE border=1 cellspacing = 0 cellPadding=0 height =5 Width=750 bordercolordark=white bordercolorlight=gray>"

                PrintFabDet += "<TR bordercolordark=White  bordercolorlight=Gray Width = 60 height=5 > <TD> <Font Face=Verdana size=1 color=Black><B>Quality/Content</B> </FONT> </TD> "
                PrintFabDet += " <TD Width = 60> <Font Face=Verdana size=1><B>Weaven/Ref</B></FONT> </TD> "
                PrintFabDet += "<TD Width=220> <Font Face=Verdana size=1 Color=Black><B>Counts & Constructions</B></FONT> </TD>"
                PrintFabDet += "<TD Width=80> <Font Face=Verdana size=1 Color=Black><B>Design/Color</B></FONT> </TD>"
                PrintFabDet += "<TD Width=40> <Font Face=Verdana size=1 Color=Black><B>Width</B></FONT> </TD>"
                ' Cons, Process and Remarks columns appear only when their check boxes are ticked;
                ' the rows from PrintFabric have to match this column set for the table to line
                ' up.
                If chkShowCons.Checked Then
                    PrintFabDet += "<TD Width=50> <Font Face=Verdana size=1 Color=Black><B>Cons</B></FONT> </TD>"
                End If
                PrintFabDet += "<TD Width = 30> <Font Face=Verdana size=1 Color=Black><B>Qty.</B></FONT> </TD>"
                PrintFabDet += "<TD Width = 30> <Font Face=Verdana size=1 Color=Black><B>Allow</B></FONT> </TD>"
                PrintFabDet += "<TD Width = 50> <Font Face=Verdana size=1 Color=Black><B>Est. Qty</B></FONT> </TD>"
                PrintFabDet += "<TD Width = 40> <Font Face=Verdana size=1 Color=Black><B>Unit</B></FONT> </TD>"
                PrintFabDet += "<TD Width = 40> <Font Face=Verdana size=1 Color=Black><B>Source</B></FONT> </TD>"

                If chkProcess.Checked Then
                    PrintFabDet += "<TD> <Font Face=Verdana size=1 Color=Black><B>Process</B></FONT> </TD>"
                End If

                If chkRemarks.Checked Then
                    PrintFabDet += "<TD> <Font Face=Verdana size=1 Color=Black><B>Remarks</B></FONT> </TD>"
                End If
                PrintFabDet += "<TD Width = 40> <Font Face=Verdana size=1 Color=Black><B>RequiredDate</B></FONT> </TD>"
                PrintFabDet += "</TR>"
                Dim tmpCopy As String
                ' PrintFabric supplies the body rows; a NullReferenceException while building this
                ' table is swallowed, leaving PrintFabDet as far as it was built.
                tmpCopy = PrintFabric(dsIpoRep)
                PrintFabDet += tmpCopy
                PrintFabDet += " </Table><P></P>"

            Catch nullrefer As NullReferenceException

            End Try


            ' Footer: the five trimmed footer text boxes, then signature lines naming the current
            ' user from gblUserDet and the company in txtCompany.
            strfooter += "<TABLE border=0 cellspacing = 0 height =5 width=400 bordercolordark=white bordercolorlight=gray> "
            strfooter += "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtFooter1.Text) & " </FONT> </TD></TR> "
            strfooter += "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtFooter2.Text) & " </FONT> </TD></TR> "
            strfooter += "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtfooter3.Text) & " </FONT> </TD></TR> "
            strfooter += "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtfooter4.Text) & " </FONT> </TD></TR> "
            strfooter += "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtfooter5.Text) & " </FONT> </TD></TR> "

            strfooter += "</Table><P></P>"


            strfooter += "<TABLE border=0 cellspacing = 0 height =5 width=700 bordercolordark=white bordercolorlight=gray> "
            strfooter += "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Left> <Font Face=Verdana size=1 color=Black>Signature of Merchandiser </FONT> </TD> "
            strfooter += "<TD Align=Right> <Font Face=Verdana size=1 color=Black>Signature of Purchase Manager </FONT> </TD></TR> "
            strfooter += " <TR bordercolordark=White  bordercolorlight=Gray><TD>&nbsp;</TD></TR>"
            strfooter += "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(gblUserDet.strUserName) & " </FONT> </TD> "
            strfooter += "<TD Align=Right> <Font Face=Verdana size=1 color=Black> For " & Trim(txtCompany.Text) & " </FONT> </TD></TR> "
            strfooter += "</Table><P></P>"
            strfooter += "<TABLE border=0 cellspacing = 0 height =5 width=700 bordercolordark=white bordercolorlight=gray> "
            strfooter += "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Right> <Font Face=Verdana size=1 color=Black>Authorised Signatory</FONT></TD></TR> "
            strfooter += "</Table><P></P>"

            strmain += "</Body></Html>"
            streamwriter1.Write(strHeader)
            streamwriter1.Write(strFabDet)
            streamwriter1.Write(PrintFabDet)
            streamwriter1.Write(strfooter)
            streamwriter1.Write(strmain)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, Text)
            ' On a write error both streams are closed before returning, so the file is not left
            ' open.
            If streamwriter1 IsNot Nothing Then streamwriter1.Close()
            If myfilestream IsNot Nothing Then myfilestream.Close()
            Exit Sub
        End Try
        ' Closing the writer flushes its buffer, so the file is complete before frmReports loads
        ' it.
        streamwriter1.Close()
        myfilestream.Close()
        Try
            ' The report opens in a new, non-modal frmReports window whose WebControl navigates to
            ' the written file.
            Dim fr2 As New frmReports
            fr2.WebControl.Navigate2(Application.CommonAppDataPath + "\Report.html", , , , )
            fr2.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, Text)
        End Try

    End Sub


End Class
