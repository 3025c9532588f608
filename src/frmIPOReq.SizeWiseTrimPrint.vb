' Builds a printable HTML requisition for one trim or packing item on an IPO and opens it in a
' report form. SizeTrimIPOPrint gathers filter choices from the form and calls the TrimRequestIPO
' procedure through the WovenServ web service. The XML reply is turned into a DataSet. The header
' table, the HTML returned by SizeWise, the footer lines and the signature blocks are then written
' to Report.html under the common application-data folder. GetSizeDs and SizeWise1 make a separate
' call to Sh_IPOTrimReq with the same IPO number and item id, and turn its paired tables into a
' size-by-color quantity grid.
Imports System.IO
Imports System.Data
Imports System.Xml
Imports System.Text
Partial Public Class frmIPOReq
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region


    ''' <summary>
    ''' Entry point for printing the report. Each run deletes and recreates the same Report.html, so
    ''' only the latest report is kept on disk.
    ''' </summary>
    Private Sub SizeTrimIPOPrint()
        ' The selected item's id lives in the text box's Tag, not its Text. Val returns 0 for an
        ' empty or non-numeric Tag, which stops the print here.
        If Val(txtItCode.Tag) = 0 Then
            MsgBox("Select an Item.", MsgBoxStyle.Information, Me.Text)
            txtItCode.Focus()
            Exit Sub
        End If
        Dim sSql, sCond1, sCond2 As String

        Dim xmlReq As New XmlDocument
        Dim objTrimReqIpo As New WovenServ.WovenService

        Dim dsReqIpo As New DataSet
        Dim i As Integer

        Dim intType As Integer

        ' The 1/0 flag is passed as @intType. The ElseIf covers every remaining case, so intType
        ' is always set.
        If chkColor.Checked = True Then
            intType = 1
        ElseIf chkColor.Checked = False Then
            intType = 0
        End If


        ' sCond1 starts as Nothing, which & treats as an empty string. Every fragment begins with
        ' " And", so the pieces chain into one condition string sent as @strCond. When neither
        ' source option is picked, " And 1=1 " keeps the chain well formed without filtering.
        If OptLocal.Checked = True Then
            sCond1 = sCond1 & " And S.Source='Local'"
        ElseIf optimported.Checked = True Then
            sCond1 = sCond1 & " And S.Source='Import'"
        Else
            sCond1 = sCond1 & " And 1=1 "
        End If

        ' The combo text is compared exactly, so "Trim" maps to 'T' and "Packing" to 'P'. Any
        ' other text adds no item-type filter.
        If cbotype.Text = "Trim" Then
            sCond1 = sCond1 & " And Q.ItemType='T'"
        ElseIf cbotype.Text = "Packing" Then
            sCond1 = sCond1 & " And Q.ItemType='P'"
        Else
            sCond1 = sCond1 & " And 1=1"
        End If


        If Val(txtItCode.Tag) <> 0 Then
            sCond1 &= " And Q.TypeId = " & Val(txtItCode.Tag)
        End If

        ' The approved-only filter is added last and only when the radio button is checked.
        ' Otherwise approved and unapproved rows both pass.
        If RbtnApproved.Checked = True Then
            sCond1 &= " and S.Approved = 'Y' "
        End If

        ' The wait cursor is reset on every exit path below: the catch, the error-table check, the
        ' too-few-tables check, and the normal path.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim paratypeIpo As New WovenServ.SqlParameter
            Dim paraIntype As New WovenServ.SqlParameter
            Dim paraConditionIpo As New WovenServ.SqlParameter
            Dim sShowCons As New WovenServ.SqlParameter

            ' The IPO number is read with Val, so "125abc" is sent as 125 and blank text as 0.
            paratypeIpo.ParameterName = "@IPONO"
            paratypeIpo.DbType = WovenServ.DbType.Int64
            paratypeIpo.Value = Val(txtIpoNo.Text)

            paraIntype.ParameterName = "@intType"
            paraIntype.DbType = WovenServ.DbType.Int64
            paraIntype.Value = intType

            paraConditionIpo.ParameterName = "@strCond"
            paraConditionIpo.DbType = WovenServ.DbType.String
            paraConditionIpo.Value = sCond1

            sShowCons.ParameterName = "@ShowCons"
            sShowCons.DbType = WovenServ.DbType.String
            ' @ShowCons carries a single "Y" or "N" string rather than a boolean.
            If chkShowCons.Checked = True Then
                sShowCons.Value = "Y"
            Else
                sShowCons.Value = "N"
            End If

            Dim paramArrayIpo() As WovenServ.SqlParameter = _
           {paratypeIpo, paraIntype, paraConditionIpo, sShowCons}

            ' The service returns an XML node whose OuterXml is reloaded into a fresh XmlDocument.
            ' That document is then converted into dsReqIpo.
            Dim strOutputIpo As String = objTrimReqIpo.FillDatasetFromProcedure("TrimRequestIPO", _
                                                    paramArrayIpo).OuterXml
            Dim xmlSIpo As New XmlDocument

            xmlSIpo.LoadXml(strOutputIpo)


            dsReqIpo = cnvtToDs(xmlSIpo)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' The procedure reports failures as a table named "Error". Only the first row's Message is
        ' shown.
        If dsReqIpo.Tables.Contains("Error") = True Then
            Me.Cursor = Cursors.Default
            MsgBox(dsReqIpo.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' At least four tables are required. Table 0 supplies the header row, table 2 the order
        ' numbers and table 3 the styles. A shorter result is treated as no data.
        If dsReqIpo.Tables.Count < 4 Then
            Me.Cursor = Cursors.Default
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim cnt, J As Integer
        Dim sHtml, strTop, strMid, strBot, sOrderNo, sStyle As String
        ' Dir returns an empty string when the file is absent, so Len is 0 (False) and Kill is
        ' skipped.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If

        Try
            ' Each OrderNO is trimmed and followed by a comma. Rows "A1" and "B2" give "A1,B2,".
            For i = 0 To dsReqIpo.Tables(2).Rows.Count - 1
                dr = dsReqIpo.Tables(2).Rows(i)

                sOrderNo = sOrderNo & Trim(dr("OrderNO")) & ","

                dr = Nothing
            Next

            For J = 0 To dsReqIpo.Tables(3).Rows.Count - 1
                dr = dsReqIpo.Tables(3).Rows(J)

                sStyle = sStyle & Trim(dr("Style")) & ","

                dr = Nothing
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        ' Mid keeps every character but the last, dropping the trailing comma: "A1,B2," becomes
        ' "A1,B2". When no rows came back, the string stays Nothing and this step is skipped.
        If Trim(sOrderNo).Length > 0 Then
            sOrderNo = Mid(Trim(sOrderNo), 1, Len(Trim(sOrderNo)) - 1)
        End If
        If Trim(sStyle).Length > 0 Then
            sStyle = Mid(Trim(sStyle), 1, Len(Trim(sStyle)) - 1)
        End If
        Dim FileS As FileStream = Nothing
        Dim fileW As StreamWriter = Nothing
        Try
            ' FileMode.Create truncates or creates the file, so a leftover file from a failed Kill
            ' is still overwritten.
            FileS = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            fileW = New StreamWriter(FileS)
            sHtml = ""

            sHtml = sHtml & " <Html><Body>"
            sHtml = sHtml & "<H4 Align=Center > <Font Face=Verdana> Trim IPO Wise Requisition</Font></H4>"

            If dsReqIpo.Tables.Count <> 0 Then
                ' Only the first row of table 0 is read for the header. Extra rows are ignored.
                dr = dsReqIpo.Tables(0).Rows(0)
                strTop = strTop & "<TABLE border=1 cellspacing = 0 cellPadding=0 height =5 width=700 bordercolordark=white bordercolorlight=gray>"
                strTop = strTop & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Company </FONT> </TD> "
                strTop = strTop & " <TD> <Font Face=Verdana size=1> " & Trim(dr("Company")) & " </FONT> </TD> "
                strTop = strTop & "<TD> <Font Face=Verdana size=1 Color=Black>Ipo No/Date </FONT> </TD>"
                ' The IPO number and date are joined with a hyphen in one cell, for example 125-,
                ' followed by the date text CDate produces. A non-date IPODT throws and is handled
                ' by the catch below.
                strTop = strTop & " <TD> <Font Face=Verdana size=1> " & Val(dr("IpoNo")) & "-" & CDate(dr("IPODT")) & " </FONT> </TD> </TR>"
                strTop = strTop & "<TR bordercolordark=White  bordercolorlight=Gray height=5> <TD> <Font Face=Verdana size=1 color=Black>Buyer </FONT> </TD> "
                strTop = strTop & " <TD> <Font Face=Verdana size=1> " & Trim(dr("Buyer")) & " </FONT> </TD> "
                strTop = strTop & "<TD> <Font Face=Verdana size=1 Color=Black>TotalQty</FONT> </TD>"
                strTop = strTop & " <TD> <Font Face=Verdana size=1> " & Val(dr("TotalQty")) & "</FONT> </TD> </TR>"
                strTop = strTop & "<TR bordercolordark=White  bordercolorlight=Gray height=5> <TD> <Font Face=Verdana size=1 color=Black>ORderNO </FONT> </TD> "
                strTop = strTop & " <TD> <Font Face=Verdana size=1> " & Trim(sOrderNo) & " </FONT> </TD> "
                strTop = strTop & "<TD> <Font Face=Verdana size=1 Color=Black>Style/ArtNo</FONT> </TD>"
                strTop = strTop & " <TD> <Font Face=Verdana size=1> " & Trim(sStyle) & "</FONT> </TD> </TR>"
                strTop = strTop & " </Table><P></P>"
                dr = Nothing

            End If
            ' The size-wise HTML is placed before the footer text boxes. It therefore appears
            ' between the header table and the five footer lines.
            strBot = strBot & SizeWise()
            strBot = strBot & "<TABLE border=0 cellspacing = 0 height =5 width=400 bordercolordark=white bordercolorlight=gray> "
            strBot = strBot & "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtFooter1.Text) & " </FONT> </TD></TR> "
            strBot = strBot & "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtFooter2.Text) & " </FONT> </TD></TR> "
            strBot = strBot & "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtfooter3.Text) & " </FONT> </TD></TR> "
            strBot = strBot & "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtfooter4.Text) & " </FONT> </TD></TR> "
            strBot = strBot & "<TR bordercolordark=White  bordercolorlight=Gray height=5><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(txtfooter5.Text) & " </FONT> </TD></TR> "
            strBot = strBot & "</Table><P></P>"

            strBot = strBot & "<TABLE border=0 cellspacing = 0 height =5 width=700 bordercolordark=white bordercolorlight=gray> "
            strBot = strBot & "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Left> <Font Face=Verdana size=1 color=Black>Signature of Merchandiser </FONT> </TD> "
            strBot = strBot & "<TD Align=Right> <Font Face=Verdana size=1 color=Black>Signature of Purchase Manager </FONT> </TD></TR> "
            strBot = strBot & " <TR bordercolordark=White  bordercolorlight=Gray><TD>&nbsp;</TD></TR>"
            strBot = strBot & "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(gblUserDet.strUserName) & " </FONT> </TD> "
            strBot = strBot & "<TD Align=Right> <Font Face=Verdana size=1 color=Black> For " & Trim(txtCompany.Text) & " </FONT> </TD></TR> "
            strBot = strBot & "</Table><P></P>"

            strBot = strBot & "<TABLE border=0 cellspacing = 0 height =5 width=700 bordercolordark=white bordercolorlight=gray> "
            strBot = strBot & "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Right> <Font Face=Verdana size=1 color=Black>Authorised Signatory</FONT></TD></TR> "
            strBot = strBot & "</Table><P></P>"
            ' strMid only holds the closing Body and Html tags. Writing it last keeps the document
            ' closed after all tables.
            strMid = strMid & "</Body></Html>"
            ' The four strings are written in the order opening, header, body and closing.
            ' Changing this order would put content outside the Body element.
            fileW.Write(sHtml)
            fileW.Write(strTop)
            fileW.Write(strBot)
            fileW.Write(strMid)
            fileW.Close()
            FileS.Close()

            Dim frmRep As New frmReports
            ' The report form shows the file that was just closed. Both writer and stream must be
            ' closed first so the full content is flushed to disk.
            frmRep.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frmRep.Show()

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Closing both objects here releases the file handle. Without that, the next run's
            ' Kill or Create on the same file could fail.
            If fileW IsNot Nothing Then fileW.Close()
            If FileS IsNot Nothing Then FileS.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Has no error handling of its own. A service or XML failure propagates to the caller, and
    ''' SizeWise1 does not catch it either.
    ''' </summary>
    Private Function GetSizeDs() As DataSet
        Dim ds As New DataSet
        Dim objSql As New WovenServ.WovenService
        Dim paraList As New WovenServ.SqlParameter
        Dim PartIntType As New WovenServ.SqlParameter
        Dim [paramArray]() As WovenServ.SqlParameter
        Dim strSql As String
        Dim xmlS As New XmlDocument

        paraList.ParameterName = "@IPONO"
        paraList.DbType = WovenServ.DbType.Int64
        ' Uses the same IPO number and item id as the main report, so both sections describe the
        ' same selection.
        paraList.Value = Val(txtIpoNo.Text)

        PartIntType.ParameterName = "@TypeId"
        PartIntType.DbType = WovenServ.DbType.Int64
        PartIntType.Value = Val(txtItCode.Tag)

        [paramArray] = {paraList, PartIntType}

        ' The procedure name differs from the main report's, and only two parameters are sent. The
        ' source, type and approval filters do not apply to this data.
        strSql = objSql.FillDatasetFromProcedure("Sh_IPOTrimReq", [paramArray]).OuterXml
        xmlS.LoadXml(strSql)

        ds = cnvtToDs(xmlS)
        Return ds
    End Function
    ''' <summary>
    ''' Returns the grid as an HTML string. On an error table, an empty result or a missing Detail
    ''' table, it exits early and returns Nothing.
    ''' </summary>
    Private Function SizeWise1() As String
        Dim i As Integer
        Dim ii, JJ As Integer
        Dim sHtml As StringBuilder
        Dim arr() As DataRow
        Dim totalColumn As Double
        Dim totrow() As Double
        Dim ClrId, ClrName, SizeId, SizeName As String
        Dim totqty As Double
        Dim K As Integer
        Dim dsSize As New DataSet
        dsSize = GetSizeDs()

        sHtml = New StringBuilder
        With dsSize
            ' The error message box here has no style or title, unlike the main report's. The
            ' function still returns Nothing afterwards.
            If .Tables.Contains("Error") = True Then
                MsgBox(.Tables("Error").Rows(0).Item("Message"))
                Exit Function
            End If
            ' With no tables, the renaming loop below would fail, so the function exits first.
            If .Tables.Count = 0 Then
                Exit Function
            End If
            ' The procedure returns tables in pairs. The even table's first cell holds the name
            ' for the table after it, giving names such as Size, Color and Detail. An odd table
            ' count makes Tables(i + 1) go out of range.
            For i = 0 To .Tables.Count - 1 Step 2
                .Tables(i + 1).TableName = .Tables(i).Rows(0)(0)
            Next
            ' Only Detail is checked. The Size and Color tables are assumed to be present whenever
            ' Detail is.
            If .Tables.Contains("Detail") = False Then
                Exit Function
            End If

            K = .Tables("Size").Rows.Count
            JJ = .Tables("Color").Rows.Count

            sHtml.Append("<h5><u>Sizewise</u></h5>")
            sHtml.Append("<TABLE border=1 cellspacing = 0 cellPadding=0 height =5  bordercolordark=white bordercolorlight=gray> ")
            sHtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            ' The title cell spans the label column, one column per size and the Total column.
            ' With 3 sizes, colspan is 5.
            sHtml.Append("<td colspan = " & K + 2 & "><b>" & txtItCode.Text & "</b></td>")
            sHtml.Append("</tr>")
            sHtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            sHtml.Append("<td> <Font Face=Verdana size=1> Sizes</td>")
            For ii = 0 To K - 1
                sHtml.Append("<td width = 50> <Font Face=Verdana size=1> " & .Tables("Size").Rows(ii)("ASize") & "</td>")
            Next
            sHtml.Append("<td width = 50> <Font Face=Verdana size=1> Total</td>")
            sHtml.Append("</tr>")
            sHtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            sHtml.Append("<td> <Font Face=Verdana size=1> GrCol/ItColor V ItSize - ></td>")
            For ii = 0 To K - 1
                sHtml.Append("<td width = 50> <Font Face=Verdana size=1> " & .Tables("Size").Rows(ii)("ItSize") & "</td>")
            Next
            sHtml.Append("<td width = 50> <Font Face=Verdana size=1> &nbsp;</td>")
            sHtml.Append("</tr>")
            ' totrow collects per-size totals across all colors. totalColumn resets per color and
            ' holds that color's row total. totqty accumulates the grand total.
            ReDim totrow(K)
            ' Reusing JJ as the loop variable overwrites the count stored in it just above.
            For JJ = 0 To .Tables("Color").Rows.Count - 1
                ClrName = .Tables("Color").Rows(JJ)("Color")
                ClrId = .Tables("Color").Rows(JJ)("ItColor")
                totalColumn = 0
                sHtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                sHtml.Append("<td> <Font Face=Verdana size=1> " & ClrName & "/" & ClrId & "</td>")

                For ii = 0 To K - 1
                    SizeName = .Tables("Size").Rows(ii)("Asize")
                    SizeId = .Tables("Size").Rows(ii)("ItSize")

                    ' Single quotes are doubled so names containing an apostrophe still form a
                    ' valid DataTable.Select filter. Each cell matches size name, size id, color
                    ' name and color id together.
                    arr = .Tables("Detail").Select("ASize = '" & Replace(SizeName, "'", "''") & "' and ItSize = '" & Replace(SizeId, "'", "''") & "' and Color = '" & Replace(ClrName, "'", "''") & "' and ItColor = '" & Replace(ClrId, "'", "''") & "'")
                    If arr.Length > 0 Then
                        ' Only the first matching Detail row is used. Its est value is displayed
                        ' rounded with "#0", while the totals add the unrounded value. A cell of
                        ' 2.6 shows as 3, yet totals stay 2.6.
                        sHtml.Append("<td align = right> <Font Face=Verdana size=1> " & Format(Val(arr(0).Item("est")), "#0") & "</td>")
                        totqty += arr(0).Item("est")
                        totrow(ii) += arr(0).Item("est")
                        totalColumn += arr(0).Item("est")
                    Else
                        sHtml.Append("<td> <Font Face=Verdana size=1> &nbsp;</td>")
                    End If

                Next
                ' The row total is written unformatted, so fractions show in full unlike the cell
                ' values.
                sHtml.Append("<td align = right> <Font Face=Verdana size=1> <b>" & totalColumn & "</b></td>")
                sHtml.Append("</tr>")
            Next

            sHtml.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            sHtml.Append("<td> <Font Face=Verdana size=1> Total</td>")
            ' The bottom row prints the per-size totals and then the grand total. With two colors
            ' holding 4 and 6 in one size, that column shows 10.
            For JJ = 0 To K - 1
                sHtml.Append("<td align = right> <Font Face=Verdana size=1> <b>" & totrow(JJ) & "</b></td>")
            Next

            sHtml.Append("<td align = right> <Font Face=Verdana size=1> <b>" & totqty & "</b></td>")
            sHtml.Append("</tr>")

            sHtml.Append("</table>")

            ' Assigning to the function name sets the return value. It is reached only when the
            ' grid was fully built.
            SizeWise1 = sHtml.ToString
        End With
    End Function
End Class
