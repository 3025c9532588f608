' Builds an HTML report for one enquiry and opens it in a report window. The enquiry's XML comes
' from the web service's EnqRet call and is loaded into a DataSet. Table 0 supplies the header,
' tables 1 to 3 supply the fabric, trim and process sections, and table 4 supplies the importer.
' Each section is built in its own string and written, in page order, to Report.html under the
' common application data folder, and frmReports then displays that file. A failure while fetching
' shows a message and stops; a failure while writing closes the file and deletes it.
Imports System.IO
Imports System.Net
Imports System.Xml

Partial Public Class frmReq
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' lngEnqNo is used only to fetch the data. The enquiry number printed in the header is read
    ''' from txtReqNo instead.
    ''' </summary>
    Private Sub EnquiryPrint(ByVal lngEnqNo As Integer)

        Dim objFiletoWrite As System.IO.FileStream
        Dim strBuff, strBuff3, strbuffer As String
        Dim swrite As System.IO.StreamWriter
        ' These section strings start as Nothing and are only appended to, because VB's & treats
        ' Nothing as empty text. A section whose block is skipped stays Nothing, and
        ' StreamWriter.Write writes nothing for a null string.
        Dim strHeader, strFooter, strFab, strTrim, strProcess, strSig, strMainRemarks As String
        Dim strEditorialEmpCode As String
        Dim strRet As String
        Dim xmlDoc As New XmlDocument
        Dim ws As New WovenServ.WovenService

        Dim xmlDocRet As XmlDocument
        Dim dsData As New DataSet
        Dim blnMainRem As Boolean
        Dim i As Long
        Try
            ' The returned XML node is serialized to text here because the same text is parsed
            ' below and passed again to GetDataSet after the Try block.
            strRet = ws.EnqRet(Val(lngEnqNo)).OuterXml
            xmlDocRet = New XmlDocument
            xmlDocRet.LoadXml(strRet)
            dsData = cnvtToDs(xmlDocRet)


        Catch Excep As Exception
            ' Any fetch or parse error ends the method before a file is touched, so no report is
            ' created.
            Me.Cursor = Cursors.Default
            MsgBox(Excep.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub

        End Try
        Dim FilePath As String
        FilePath = CreateFileName("EnquiryREt")
        ' This replaces the dataset from cnvtToDs with the one GetDataSet builds from the same XML
        ' text and the generated file name. Every table index below refers to this second dataset.
        dsData = GetDataSet(strRet, FilePath)

        ' The cursor is reset here and again in both error handlers, so it is back to default on
        ' every exit path.
        Me.Cursor = Cursors.Default

        Dim frmRep As frmReports
        ' Dir with the Normal attribute returns the file name when the file exists and an empty
        ' string when it does not. A non-zero length therefore means a report from an earlier run
        ' is present, and it is removed.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) <> 0 Then

            Kill(Application.CommonAppDataPath & "\Report.html")

        End If
        Try
            ' The report always goes to the same fixed path, so each run overwrites the previous
            ' report.
            objFiletoWrite = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", System.IO.FileMode.Create)
            swrite = New System.IO.StreamWriter(objFiletoWrite)

            ' strBuff holds the opening tags and the centred title. strFooter closes the document,
            ' and everything else is written between them.
            strBuff = ""
            strBuff = strBuff & " <Html><Body>"
            strBuff = strBuff & "<H4 Align=Center > <Font Face=Verdana> Enquiry Report Details</Font></H4>"
            ' The header is built only when the dataset has at least one table. It takes every
            ' field from the first row of table 0.
            If dsData.Tables.Count <> 0 Then

                Dim drTmp As DataRow
                drTmp = dsData.Tables(0).Rows(0)

                strHeader = strHeader & "<TABLE border=1 cellspacing=0 width=675 bordercolordark=white bordercolorlight=gray>"

                strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Buyer </FONT> </TD> "
                ' Every value that comes from data or user input passes through HtmlEncode, so
                ' characters such as < or & print as text instead of being read as markup.
                strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Buyer"))) & "&nbsp; </FONT> </TD> "
                strHeader = strHeader & "<TD> <Font Face=Verdana size=1 Color=Black>Req Dt/Time</FONT> </TD>"
                ' The request date and time come from the machine clock when the report is
                ' printed, not from the enquiry. The three spaces between them collapse to one
                ' when the HTML is rendered.
                strHeader = strHeader & " <TD colspan = 2> <Font Face=Verdana size=1> " & Today & Space(3) & TimeOfDay & "&nbsp;</FONT> </TD> </TR>"

                strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Style/ArtNo </FONT> </TD> "
                strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Style"))) & " / " & WebUtility.HtmlEncode(Trim(drTmp.Item("ArtNo"))) & "&nbsp; </FONT> </TD> "

                strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Importer </FONT> </TD> "
                ' The importer name is the first cell of table 4's first row. A value of "0" is
                ' shown as blank. Appending "" turns the chosen object into text before it is
                ' encoded.
                strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(IIf((dsData.Tables(4).Rows(0).Item(0) <> "0"), dsData.Tables(4).Rows(0).Item(0), "") & "") & "&nbsp; </FONT> </TD> "

                strHeader = strHeader & "<TD> <Font Face=Verdana size=1 Color=Black>Garment </FONT> </TD>"
                strHeader = strHeader & " <TD colspan = 2> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Garment"))) & "&nbsp;</FONT> </TD> </TR>"

                strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>EnqNo-Date </FONT> </TD> "
                ' Val keeps only the leading number of the text box, so "125" prints as 125 and a
                ' non-numeric entry prints as 0.
                strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & Val(txtReqNo.Text) & "-" & WebUtility.HtmlEncode(Trim(txtSampDt.Text)) & "&nbsp; </FONT> </TD> "
                strHeader = strHeader & "<TD> <Font Face=Verdana size=1 Color=Black>Country </FONT> </TD>"
                strHeader = strHeader & " <TD colspan = 2> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Country"))) & "&nbsp;</FONT> </TD> </TR>"
                strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Season</FONT> </TD> "
                strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Season"))) & " &nbsp;</FONT> </TD> "
                strHeader = strHeader & "<TD> <Font Face=Verdana size=1 Color=Black>Destination </FONT> </TD>"
                strHeader = strHeader & " <TD colspan = 2> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Dest"))) & "&nbsp;</FONT> </TD> </TR>"

                strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>OrderNo </FONT> </TD> "
                strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("OrderNo"))) & "&nbsp; </FONT> </TD> "
                strHeader = strHeader & "<TD> <Font Face=Verdana size=1 Color=Black>Currency </FONT> </TD>"
                strHeader = strHeader & " <TD colspan = 2> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Curr"))) & "&nbsp;</FONT> </TD> </TR>"
                strHeader = strHeader & "<TD> <Font Face=Verdana size=1 Color=Black>Season</FONT> </TD>"
                strHeader = strHeader & " <TD colspan = 2> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Season"))) & "&nbsp;</FONT> </TD> </TR>"

                strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Label </FONT> </TD> "
                strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Label"))) & "&nbsp; </FONT> </TD> "

                strHeader = strHeader & "<TD > <Font Face=Verdana size=1 Color=Black> Target Price </FONT> </TD>"
                ' Val then Format "#0.00" always prints two decimals after the currency. For
                ' example, "3.456" becomes 3.46, "12" becomes 12.00, and an empty value becomes
                ' 0.00.
                strHeader = strHeader & " <TD Align=Right colspan = 2> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Curr"))) & " " & Format(Val(drTmp.Item("TargetPr")), "#0.00") & "&nbsp;</FONT> </TD> </TR>"

                strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Reference </FONT> </TD> "
                strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Reference"))) & "&nbsp; </FONT> </TD> "
                strHeader = strHeader & "<TD> <Font Face=Verdana size=1 Color=Black>Status </FONT> </TD>"
                strHeader = strHeader & " <TD  colspan = 2> <Font Face=Verdana size=1> <b>"
                ' Only the codes P, Y and N get a label. Any other code leaves the bold status
                ' cell empty.
                Select Case Trim(drTmp.Item("Status"))
                    Case "P"
                        strHeader = strHeader & "PipeLine"
                    Case "Y"
                        strHeader = strHeader & "Confirmed"
                    Case "N"
                        strHeader = strHeader & "Dropped"
                End Select
                strHeader = strHeader & "&nbsp;</b></FONT> </TD> </TR>"
                ' The confirmation date and price rows appear only for confirmed enquiries, that
                ' is, status Y.
                If Trim(drTmp.Item("Status")) = "Y" Then
                    strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Confirm Date </FONT> </TD> "
                    ' Appending "" makes a null date print as empty text. Date columns are not
                    ' trimmed here, unlike the text columns.
                    strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(drTmp.Item("ConfDate") & "") & "&nbsp;</FONT> </TD> "
                    strHeader = strHeader & "<TD> <Font Face=Verdana size=1 Color=Black>Confirm Price </FONT> </TD>"
                    ' The confirm price is printed with Val's default number formatting, without
                    ' the two-decimal pattern used for the target price.
                    strHeader = strHeader & " <TD Align=Right colspan = 2> <Font Face=Verdana size=1> " & Val(drTmp.Item("ConfirmPr")) & "&nbsp;</FONT> </TD> </TR>"
                End If

                strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Approx Qty </FONT> </TD> "
                ' The quantity uses the same two-decimal format followed by its unit. For example,
                ' AppxQty "500" with unit "PCS" prints as 500.00 PCS.
                strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & Format(Val(drTmp.Item("AppxQty")), "#0.00") & " " & WebUtility.HtmlEncode(Trim(drTmp.Item("QtyUnit"))) & "&nbsp; </FONT> </TD> "

                strHeader = strHeader & "<TD > <Font Face=Verdana size=1 Color=Black> Remarks </FONT> </TD>"
                strHeader = strHeader & " <TD  colspan = 2> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Remarks"))) & "&nbsp;</FONT> </TD> </TR>"

                strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Approx Del Date </FONT> </TD> "
                strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(drTmp.Item("AppDate") & "") & "&nbsp; </FONT> </TD> "

                strHeader = strHeader & "<TD > <Font Face=Verdana size=1 Color=Black> Source </FONT> </TD>"
                ' The Source row splits across two cells, fabric source in one and trims source in
                ' the other. This fills the same width as the colspan=2 cells in the other rows.
                strHeader = strHeader & " <TD > <Font Face=Verdana size=1> Fabric - " & WebUtility.HtmlEncode(Trim(drTmp.Item("FSource"))) & "</td> <TD > <Font Face=Verdana size=1>" _
                & "Trims - " & WebUtility.HtmlEncode(Trim(drTmp.Item("TSource"))) & "&nbsp;</FONT> </TD> </TR>"

                strHeader = strHeader & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Fabric</FONT> </TD> "
                strHeader = strHeader & " <TD> <Font Face=Verdana size=1> " & WebUtility.HtmlEncode(Trim(drTmp.Item("Fabric"))) & "&nbsp; </FONT> </TD> "
                strHeader = strHeader & "<TD > <Font Face=Verdana size=1 Color=Black>DrawBack </FONT> </TD>"
                ' Only a trimmed value of exactly "Y" prints Yes. Any other value prints No.
                If Trim(drTmp.Item("DrawBak")) = "Y" Then
                    strHeader = strHeader & " <TD  colspan = 2> <Font Face=Verdana size=1>Yes</FONT> </TD> </TR>"
                Else
                    strHeader = strHeader & " <TD  colspan = 2> <Font Face=Verdana size=1>No</FONT> </TD> </TR>"
                End If
                ' drTmp is released after the table closes. The later sections read their own
                ' tables and do not use it.
                strHeader = strHeader & "</Table><P></P>"

                drTmp = Nothing

            End If

            ' Each detail section has its own Try with an empty Catch. A missing table or row, or
            ' a bad value, drops only that section, and the rest of the report is still written.
            Try
                ' A first cell of "0" in the first row marks an empty section, and the whole
                ' heading and table are then left out.
                If dsData.Tables(1).Rows(0).Item(0) <> "0" Then
                    strFab = strFab & "<H5><U>FABRIC DETAILS : </U></H5>"
                    strFab = strFab & "<TABLE border=1 cellspacing=0 width=675 bordercolordark=white bordercolorlight=gray>"
                    strFab = strFab & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=BLACK><B>FabQuality</B></Font></TD>"
                    strFab = strFab & "<TD><Font Face=Verdana size=1 color=BLACK><B>Content</B></font></TD><TD><Font Face=Verdana size=1 color=BLACK><B>WeavenType</B></Font></TD><TD><Font Face=Verdana size=1 color=BLACK><B>Color</B></Font></TD><TD><Font Face=Verdana size=1 color=BLACK><B>CntCns</B></Font></TD><TD><Font Face=Verdana size=1 color=BLACK><B>Width</B></Font></TD><TD><Font Face=Verdana size=1 color=BLACK><B>Cons</B></font></TD><TD><Font Face=Verdana size=1 color=BLACK><B>Unit</B></Font></TD></TR>"

                    Dim drTmp1 As DataRow
                    ' Cells are written in the order FabType, Content, Reference, Design, Counts,
                    ' Width, Cons, unit. They line up with the eight header cells above by
                    ' position only.
                    For i = 0 To dsData.Tables(1).Rows.Count - 1
                        drTmp1 = dsData.Tables(1).Rows(i)

                        strFab = strFab & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("FabType"))) & "&nbsp;</Font></TD>"
                        strFab = strFab & "<TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("Content"))) & "&nbsp;</Font></TD>"
                        strFab = strFab & "<TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("Reference"))) & "&nbsp;</Font></TD>"
                        strFab = strFab & "<TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("Design"))) & "&nbsp;</font></TD>"
                        strFab = strFab & "<TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("Counts"))) & "&nbsp;</font></TD>"
                        strFab = strFab & "<TD Align=Right><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("Width"))) & "&nbsp;</Font></TD>"
                        strFab = strFab & "<TD Align=Right><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("Cons"))) & "&nbsp;</Font></TD>"
                        strFab = strFab & "<TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("unit"))) & "&nbsp;</Font></TD></TR>"
                        drTmp1 = Nothing
                    Next
                    strFab = strFab & "</Table><P></P>"

                End If
            Catch ex As Exception
            End Try

            Try
                ' Trim details use the same "0" marker in the first cell of table 2 to leave the
                ' section out.
                If dsData.Tables(2).Rows(0).Item(0) <> "0" Then
                    strTrim = strTrim & "<H5><U>TRIM DETAILS : </U></H5>"
                    strTrim = strTrim & "<TABLE border=1 cellspacing=0 width=675 bordercolordark=white bordercolorlight=gray>"
                    strTrim = strTrim & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=BLACK><B>TrimType</B></Font></TD>"
                    strTrim = strTrim & "<TD><Font Face=Verdana size=1 color=BLACK><B>Content</B></Font></TD><TD><Font Face=Verdana size=1 color=BLACK><B>ITColor</B></Font></TD><TD><Font Face=Verdana size=1 color=BLACK><B>ITSize</B></Font></TD><TD><Font Face=Verdana size=1 color=BLACK><B>ITStyle</B></Font></TD><TD><Font Face=Verdana size=1 color=BLACK><B>Cons</B></font></TD><TD><Font Face=Verdana size=1 color=BLACK><B>Unit</B></Font></TD></B></TR>"


                    Dim drTmp1 As DataRow
                    ' Each row writes seven cells in header order. Cons is right-aligned like the
                    ' numeric columns in the fabric table.
                    For i = 0 To dsData.Tables(2).Rows.Count - 1
                        drTmp1 = dsData.Tables(2).Rows(i)

                        strTrim = strTrim & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("TrimDesc"))) & "&nbsp;</font></TD>"
                        strTrim = strTrim & "<TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("Content"))) & "&nbsp;</Font></TD>"
                        strTrim = strTrim & "<TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("ITColor"))) & "&nbsp;</Font></TD>"
                        strTrim = strTrim & "<TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("ITSize"))) & "&nbsp;</Font></TD>"
                        strTrim = strTrim & "<TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("ITStyle"))) & "&nbsp;</Font></TD>"
                        strTrim = strTrim & "<TD Align = Right ><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("Cons"))) & "&nbsp;</Font></TD>"
                        strTrim = strTrim & "<TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("unit"))) & "&nbsp;</Font></TD></TR>"

                        drTmp1 = Nothing
                    Next
                    strTrim = strTrim & "</Table><P></P>"

                End If
            Catch ex As Exception
            End Try

            Try
                ' The process section uses table 3 with the same "0" marker. It lists one Process
                ' value per row in a narrower table.
                If dsData.Tables(3).Rows(0).Item(0) <> "0" Then
                    strProcess = strProcess & "<H5><U>PROCESS DETAILS : </U></H5>"
                    strProcess = strProcess & "<TABLE border=1 cellspacing=0 width=250 bordercolordark=white bordercolorlight=gray>"
                    strProcess = strProcess & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=BLACK><B>Process</B></Font></TD></TR>"

                    Dim drTmp1 As DataRow
                    For i = 0 To dsData.Tables(3).Rows.Count - 1
                        drTmp1 = dsData.Tables(3).Rows(i)

                        strProcess = strProcess & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=BLACK>" & WebUtility.HtmlEncode(Trim(drTmp1.Item("Process"))) & "&nbsp;</Font></TD></TR>"

                        drTmp1 = Nothing
                    Next
                    strProcess = strProcess & "</Table><P></P>"

                End If
            Catch ex As Exception
            End Try

            strSig = strSig & "&nbsp"
            ' This assignment starts the signature block fresh. It pairs "Enquired By" and the
            ' logged-in user's name on the left with the company name from txtCompany and the
            ' signature line on the right.
            strSig = "<TABLE border=0 cellspacing=0 width=675 bordercolordark=white bordercolorlight=gray>"
            strSig = strSig & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1><B>Enquired By </B></font></TD>"
            strSig = strSig & "<TD Align =Right><Font Face=Verdana size=1><B>For " & WebUtility.HtmlEncode(Trim(txtCompany.Text)) & "</B></font></TD>"
            strSig = strSig & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1><B>&nbsp </B></font></TD>"
            strSig = strSig & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1><B>&nbsp</B></font></TD>"
            ' The user name comes from the global gblUserDet. Appending "" lets a Nothing name
            ' print as empty.
            strSig = strSig & "<TR bordercolordark=White  bordercolorlight=Gray><TD>" & WebUtility.HtmlEncode(gblUserDet.strUserName & "") & "</TD>"
            strSig = strSig & "<TD Align =Right><Font Face=Verdana size=1><B> Authorised Signature </B></font></TD>"
            strSig = strSig & "</TABLE>"

            strSig = strSig & "&nbsp"
            strFooter = strFooter & "</Body></Html>"

            Dim drTmp2 As DataRow
            ' This reads the first row of table 0 again. If the dataset has no tables or rows it
            ' throws, which sends control to the handler below, and the partly built file is
            ' deleted.
            drTmp2 = dsData.Tables(0).Rows(0)


            ' The section strings are written in fixed order: title, header, fabric, trim,
            ' process, signature, footer. A skipped section contributes nothing.
            swrite.Write(strBuff)
            swrite.Write(strHeader)
            swrite.Write(strFab)
            swrite.Write(strTrim)
            swrite.Write(strProcess)
            swrite.Write(strSig)
            swrite.Write(strFooter)
            drTmp2 = Nothing
            ' Closing the writer flushes its buffer to disk. This must happen before the viewer
            ' opens the file, or the page could show truncated content.
            swrite.Close()
            objFiletoWrite.Close()

            frmRep = New frmReports
            ' The viewer loads the saved file from disk, not the strings in memory.
            frmRep.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frmRep.Show()

        Catch Excep As Exception
            ' This handler covers file creation, HTML building and the viewer. It tells the user
            ' what went wrong and then cleans up.
            Me.Cursor = Cursors.Default
            MsgBox(Excep.Message, MsgBoxStyle.Critical, Me.Text)
            ' Either object may still be Nothing if the failure came before it was created, so
            ' each is closed only when set.
            If Not swrite Is Nothing Then swrite.Close()
            If Not objFiletoWrite Is Nothing Then objFiletoWrite.Close()
            ' The partly written report is deleted so the fixed path holds no incomplete file
            ' after a failure.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) <> 0 Then

                Kill(Application.CommonAppDataPath & "\Report.html")

            End If
        End Try
    End Sub

End Class
