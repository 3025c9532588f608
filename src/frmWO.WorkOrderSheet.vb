' Builds a printable factory order sheet for the work order number in txtReqNo and saves it as
' HTML in Report.html under the application's common data folder. WorkOrderPrint1 fetches the
' order from the WovenService with output code "W" and turns the returned XML into a DataSet,
' whose tables it reads by position. It then writes these sections to the file in order: header,
' assortment grid, optional cutting-allowance grid, instructions and signature block. AssortDet
' and AssortAllowDet build the size-by-colour grids from that same DataSet and return them as
' strings. The remaining handlers tint text boxes while they have focus, recolour link labels on
' hover, and open IpoHelp from the IPO link or from keys.
Partial Public Class frmWO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tables are read by position: 0 company address, 1 sold-to unit, 2 order header, 3 sizes, 4
    ''' colour-size quantities, 5 allowance quantities, 6 per-size totals, 7 general instructions, 8
    ''' packing instructions. A failure in the service call or the XML load shows a message box, and
    ''' the method returns before the report file is touched.
    ''' </summary>
    Private Sub WorkOrderPrint1()
        Dim str, CrDBSpName, Output As String
        Dim reccnt As Long
        ' The Tempstr variables start as Nothing, which VB string concatenation treats as empty,
        ' so each section can be appended to directly. A section left Nothing writes nothing to
        ' the stream.
        Dim Tempstr1, Tempstr2, Tempstr3, Tempstr4, Tempstr5, Tempstr6, Tempstr7 As String
        Dim BlnWov As Boolean
        Dim doc As New System.Xml.XmlDocument
        Dim Wsample As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim ObjGblSearch As New clsGblSearch
        Dim mType As clsGblSearch.SampleType
        Dim strFirstLine, RepType As String

        If chkPack.Checked = True Then
            RepType = "P"
        ElseIf chkPack.Checked = False Then
            RepType = "I"
        End If

        ' The wait cursor covers only the service call and XML load. It is reset in the failure
        ' path and again once the DataSet is built.
        Cursor = Cursors.WaitCursor

        Output = "W"

        Try
            ' Val reads the leading number of the text, so "123A" becomes 123 and non-numeric text
            ' becomes 0 before the Long conversion. The response's OuterXml is kept in str so it
            ' can be parsed again below.
            str = Wsample.WorkOrderRequest(CType(Val(txtReqNo.Text), Long), Output).OuterXml

            Dim doc1 As New System.Xml.XmlDocument
            doc1.LoadXml(str)

            ds = cnvtToDs(doc1)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        ' The DataSet used for the report is rebuilt from the XML text by GetDataSet, replacing
        ' the one produced by cnvtToDs inside the Try.
        ds = GetDataSet(str, "")
        Cursor = Cursors.Default

        ' Dir returns an empty string when the file is absent, so Len is 0 (False) and Kill runs
        ' only when an earlier report exists.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If

        Try
            ' FileMode.Create starts a fresh file. The nested Using blocks dispose the writer and
            ' the stream even when an exception jumps to the outer Catch.
            Using Fs As New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            Using Sw As New System.IO.StreamWriter(Fs)

            str = ""

            str = str & " <Html><Body>"
            str = str & "<H4 Align=Center > <Font Face=Verdana> Factory Order Sheet Requisition</Font></H4>"

            ' The company block is built only when at least one table came back. Each field is
            ' trimmed and ends with a line break.
            If Not ds.Tables.Count = 0 Then
                With ds.Tables(0).Rows(0)
                    Tempstr1 = Tempstr1 & "<B> " & Trim(.Item("Company")) & "</B> <BR> "
                    Tempstr1 = Tempstr1 & " " & Trim(.Item("Addr1")) & "<BR> "
                    Tempstr1 = Tempstr1 & " " & Trim(.Item("City")) & "<BR>"
                    Tempstr1 = Tempstr1 & " " & Trim(.Item("Country")) & "<BR>"
                    Tempstr1 = Tempstr1 & " " & Trim(.Item("Pincode")) & "<BR>"
                    Tempstr1 = Tempstr1 & " Ph. No." & Trim(.Item("Tel")) & "<BR>"
                End With
            End If

            'For sold to
            Tempstr2 = Tempstr2 & " " & Trim(ds.Tables(1).Rows(0).Item("Unit")) & "<BR>"
            Tempstr2 = Tempstr2 & " " & Trim(ds.Tables(1).Rows(0).Item("Addr1")) & "<BR>"
            Tempstr2 = Tempstr2 & " " & Trim(ds.Tables(1).Rows(0).Item("City")) & "<BR>"
            Tempstr2 = Tempstr2 & " " & Trim(ds.Tables(1).Rows(0).Item("Country")) & "<BR>"
            Tempstr2 = Tempstr2 & " " & Trim(ds.Tables(1).Rows(0).Item("Pincode")) & "<BR>"
            Tempstr2 = Tempstr2 & "Ph. No :  " & Trim(ds.Tables(1).Rows(0).Item("Tel")) & "<BR>"

            ' The company address and the sold-to address sit side by side as two cells of one
            ' bordered row.
            str = str & "<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>"
            str = str & "<TR bordercolordark=White  bordercolorlight=Gray><TD> <Font Face=Verdana size=1 color=Black>" & Trim(Tempstr1) & "&nbsp;</FONT></TD> "
            str = str & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(Tempstr2) & "&nbsp;</FONT></TD> "
            str = str & " </Table><P></P>"

            ' The header grid puts two label/value pairs in each row. WO No and WO Date come from
            ' the form's text boxes rather than table 2, and Issued Date is today's date.
            With ds.Tables(2).Rows(0)
                str = str & "<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>"
                str = str & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>WO No </FONT> </TD> "
                str = str & " <TD> <Font Face=Verdana size=1> " & CStr(Val(txtReqNo.Text)) & "&nbsp; </FONT> </TD> "
                str = str & "<TD> <Font Face=Verdana size=1 Color=Black> WO Date </FONT> </TD>"
                ' CDate throws on text that is not a date, and the outer Catch then reports it. At
                ' that point the file exists but nothing has been written to it yet.
                str = str & " <TD> <Font Face=Verdana size=1> " & CStr(CDate(txtSampDt.Text)) & "&nbsp;</FONT> </TD> </TR>"


                str = str & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Issued Date  </FONT> </TD> "
                str = str & " <TD> <Font Face=Verdana size=1> " & CStr(Today) & "&nbsp; </FONT> </TD> "
                str = str & "<TD> <Font Face=Verdana size=1 Color=Black>Garment </FONT> </TD>"
                str = str & " <TD> <Font Face=Verdana size=1> " & Trim(txtGarDesc.Text) & "&nbsp;</FONT> </TD> </TR>"

                str = str & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Buyer </FONT> </TD> "
                str = str & " <TD> <Font Face=Verdana size=1> " & Trim(txtBuyer.Text) & "&nbsp; </FONT> </TD> "
                str = str & "<TD> <Font Face=Verdana size=1 Color=Black>Ipo. No. </FONT> </TD>"
                str = str & " <TD> <Font Face=Verdana size=1> " & Trim(.Item("IpoNo")) & "&nbsp;</FONT> </TD> </TR>"

                str = str & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>OrderNo</FONT> </TD> "
                str = str & " <TD> <Font Face=Verdana size=1> " & Trim(.Item("OrderNo")) & "&nbsp; </FONT> </TD> "
                str = str & "<TD> <Font Face=Verdana size=1 Color=Black>Style/ArtNo </FONT> </TD>"
                str = str & " <TD> <Font Face=Verdana size=1> " & Trim(.Item("Style")) & "/" & Trim(.Item("ArtNo")) & "&nbsp;</FONT> </TD> </TR>"

                str = str & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Country</FONT> </TD> "
                str = str & " <TD> <Font Face=Verdana size=1> " & Trim(.Item("Country")) & "&nbsp; </FONT> </TD> "
                str = str & "<TD> <Font Face=Verdana size=1 Color=Black>Delviery Dt. </FONT> </TD>"
                ' DelDt goes through CDate and back to a string, so it prints in the current
                ' culture's date format.
                str = str & " <TD> <Font Face=Verdana size=1> " & CStr(CDate(.Item("DelDt"))) & "&nbsp;</FONT> </TD> </TR>"

                str = str & " </Table><P></P>"
            End With

            ' A missing table or column here is swallowed by the empty Catch. Tempstr6 keeps
            ' whatever was appended before the error, and the report continues.
            Try
                If Not ds.Tables(7).Rows.Count = 0 Then
                    Tempstr6 = Tempstr6 & "<H6>Instruction Details: </H6>"
                    Tempstr6 = Tempstr6 & "<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>"
                    Tempstr6 = Tempstr6 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Description</FONT> </TD> "
                    Tempstr6 = Tempstr6 & "<TD> <Font Face=Verdana size=1 color=Black>Instructions</FONT> </TD></TR> "

                    ' The loop starts at row 1, so row 0 of the table is never printed. A table
                    ' with exactly one row produces the heading with no detail lines.
                    For inc As Integer = 1 To ds.Tables(7).Rows.Count - 1
                        With ds.Tables(7).Rows(inc)
                            Tempstr6 = Tempstr6 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("Ins1")) & " </FONT> </TD> "
                            Tempstr6 = Tempstr6 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("Ins2")) & "</FONT> </TD></TR> "
                        End With
                    Next
                    Tempstr6 = Tempstr6 & " </Table><P></P>"
                End If
            Catch ex As Exception
            End Try

            'Packing instructions
            Try
                ' Packing instructions are added only when chkPack is ticked. They are appended to
                ' the same Tempstr6 as the general instructions and also start from row 1.
                If chkPack.Checked Then
                    If Not ds.Tables(8).Rows.Count = 0 Then
                        Tempstr6 = Tempstr6 & "<H6>Packing Instruction Details: </H6>"
                        Tempstr6 = Tempstr6 & "<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>"
                        Tempstr6 = Tempstr6 & "<TR bordercolordark=White  bordercolorlight=Gray><TD> <Font Face=Verdana size=1 color=Black>Description</FONT> </TD> "
                        Tempstr6 = Tempstr6 & "<TD> <Font Face=Verdana size=1 color=Black>Instructions</FONT> </TD></TR> "

                        For inc As Integer = 1 To ds.Tables(8).Rows.Count - 1
                            With ds.Tables(8).Rows(inc)
                                Tempstr6 = Tempstr6 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("Ins1")) & " </FONT> </TD> "
                                Tempstr6 = Tempstr6 & "<TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("Ins2")) & "</FONT> </TD></TR> "
                            End With
                        Next
                        Tempstr6 = Tempstr6 & " </Table><P></P>"
                    End If
                End If
            Catch ex As Exception
            End Try

            ' The signature block has two columns headed with the merchandiser and
            ' production-manager titles. The current user's name goes under the first and the
            ' company text box value under the second.
            Tempstr7 &= "<TABLE border=0 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray> "
            Tempstr7 &= "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Left> <Font Face=Verdana size=1 color=Black>Signature of Merchandiser </FONT> </TD> "
            Tempstr7 &= "<TD Align=Right> <Font Face=Verdana size=1 color=Black>Signature of Production Manager </FONT> </TD></TR> "
            Tempstr7 &= " <TR bordercolordark=White  bordercolorlight=Gray><TD>&nbsp;</TD></TR>"
            Tempstr7 &= "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(gblUserDet.strUserName) & " </FONT> </TD> "
            Tempstr7 &= "<TD Align=Right> <Font Face=Verdana size=1 color=Black> For " & Trim(txtCompany.Text) & " </FONT> </TD></TR> "
            Tempstr7 &= "</Table><P></P>"

            Tempstr7 &= "<TABLE border=0 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray> "
            Tempstr7 &= "<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Right> <Font Face=Verdana size=1 color=Black>Authorised Signatory</FONT></TD></TR> "
            Tempstr7 &= "</Table><P></P>"

            ' The closing tags are kept aside so they can be written after every other section.
            Tempstr3 = "</Body></Html>"
            ' Write order: header and addresses, assortment grid, allowance grid when ticked,
            ' instructions, signatures, then the closing tags.
            Sw.Write(str)

            Try
                ' If AssortDet fails, for example with a division by zero when table 3 has no
                ' rows, Tempstr5 stays Nothing and the grid is left out.
                Tempstr5 = AssortDet(ds)
            Catch ex As Exception
            End Try

            ' The allowance grid is built here and written further down, and each step checks
            ' ChkAllow separately.
            If ChkAllow.Checked = True Then
                Try
                    Tempstr4 = AssortAllowDet(ds)
                Catch ex As Exception
                End Try
            End If

            Sw.Write(Tempstr5)

            If ChkAllow.Checked = True Then
                Sw.Write(Tempstr4)
            End If

            Sw.Write(Tempstr6)

            Sw.Write(Tempstr7)
            Sw.Write(Tempstr3)

            Sw.Close()
            Fs.Close()
            End Using
            End Using
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Renders the main assortment grid: one column per size row in table 3, one row per colour
    ''' with total and unit columns, and a grand-total row. Table 4 is consumed in sequence, so it
    ''' must list each colour's quantities one row per size, in table 3's size order.
    ''' </summary>
    Private Function AssortDet(ByVal DS As DataSet) As String
        Dim Tempstr5 As String
        Dim I, k, J, LTotal As Integer
        Dim Lngtotal As Long

        Tempstr5 = Tempstr5 & "<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>"
        Tempstr5 = Tempstr5 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Color </FONT> </TD> "

        For I = 0 To DS.Tables(3).Rows.Count - 1
            Tempstr5 = Tempstr5 & "<TD Align=Center><Font Face=Verdana size=1 color=Black>" & Trim(DS.Tables(3).Rows(I)("Asize")) & "</Font></TD>"
        Next

        Tempstr5 = Tempstr5 & "<TD><Font Face=Verdana size=1 color=Black>Qty</font></TD>"
        Tempstr5 = Tempstr5 & "<TD><Font Face=Verdana size=1 color=Black>Unit</font></TD></TR>"

        J = 0
        ' Integer division gives the number of colours. With 3 sizes and 7 rows, 7 \ 3 = 2
        ' colours, so rows 0 to 5 are shown and row 6 is ignored.
        For k = 1 To DS.Tables(4).Rows.Count \ DS.Tables(3).Rows.Count

            ' The colour label is taken from the first row of each group, because J holds the
            ' index where that group starts.
            Tempstr5 = Tempstr5 & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & Trim(DS.Tables(4).Rows(J)("Color")) & "</font></TD> "
            LTotal = 0

            ' J keeps running across colours, so with 3 sizes colour k reads rows 3(k-1) to 3k-1.
            ' For example, WOQty values 10, 20 and 30 give a row total of 60.
            For I = 1 To DS.Tables(3).Rows.Count

                Tempstr5 = Tempstr5 & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(DS.Tables(4).Rows(J)("WOQty")) & "</font></TD>"
                LTotal = LTotal + Val(DS.Tables(4).Rows(J)("WOQty"))
                J = J + 1
            Next
            Tempstr5 = Tempstr5 & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(LTotal) & "</font></TD>"
            ' Every colour row shows the unit from the order header in table 2.
            Tempstr5 = Tempstr5 & "<TD><Font Face=Verdana size=1 color=Black>" & DS.Tables(2).Rows(0)("Unit") & "</Font></TD></TR>"
        Next

        Tempstr5 = Tempstr5 & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></font></TD>"
        Lngtotal = 0
        For I = 0 To DS.Tables(3).Rows.Count - 1
            Tempstr5 = Tempstr5 & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(DS.Tables(6).Rows(I)("RowQty")) & "</B></Font></TD>"
            Lngtotal = Lngtotal + Val(DS.Tables(6).Rows(I)("RowQty"))
        Next
        Tempstr5 = Tempstr5 & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(Lngtotal) & "</B></font></TD>"
        Tempstr5 = Tempstr5 & "<TD><Font Face=Verdana size=1 color=Black><B>Pieces</B></font></TD></TR>"
        Tempstr5 = Tempstr5 & " </Table><P></P>"

        Return Tempstr5

    End Function
    ''' <summary>
    ''' Uses the same layout as AssortDet, but reads allowance quantities from table 5 and per-size
    ''' totals from AllowQty in table 6.
    ''' </summary>
    Private Function AssortAllowDet(ByVal DS As DataSet) As String
        Dim Tempstr4 As String
        Dim I, k, J, LTotal As Integer
        Dim Lngtotal As Long

        ' The allowance percentage comes from the first size row and is shown with two decimals,
        ' so 2.5 prints as "2.50 %". With no size rows this line throws, and the caller's Catch
        ' absorbs it.
        Tempstr4 = Tempstr4 & "<H6>Cutting Allow " & Format(Val(DS.Tables(3).Rows(0)("Allow")), "#0.00") & " % </H6>"

        Tempstr4 = Tempstr4 & "<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>"
        Tempstr4 = Tempstr4 & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Color </FONT> </TD> "

        For I = 0 To DS.Tables(3).Rows.Count - 1
            Tempstr4 = Tempstr4 & "<TD Align=Center><Font Face=Verdana size=1 color=Black>" & Trim(DS.Tables(3).Rows(I)("Asize")) & "</Font></TD>"
        Next

        Tempstr4 = Tempstr4 & "<TD><Font Face=Verdana size=1 color=Black>Qty</Font></TD>"
        Tempstr4 = Tempstr4 & "<TD><Font Face=Verdana size=1 color=Black>Unit</Font></TD></TR>"

        J = 0
        ' As in AssortDet, table 5 rows are grouped by the size count, and rows left over after
        ' the last whole group are not shown.
        For k = 1 To DS.Tables(5).Rows.Count \ DS.Tables(3).Rows.Count

            Tempstr4 = Tempstr4 & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & Trim(DS.Tables(5).Rows(J)("Color")) & "</font></TD> "
            LTotal = 0

            For I = 1 To DS.Tables(3).Rows.Count

                Tempstr4 = Tempstr4 & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(DS.Tables(5).Rows(J)("WOQty")) & "</Font></TD>"
                LTotal = LTotal + Val(DS.Tables(5).Rows(J)("WOQty"))
                J = J + 1
            Next
            Tempstr4 = Tempstr4 & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(LTotal) & "</font></TD>"
            Tempstr4 = Tempstr4 & "<TD><Font Face=Verdana size=1 color=Black>" & DS.Tables(2).Rows(0)("Unit") & "</Font></TD></TR>"
        Next

        Tempstr4 = Tempstr4 & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></Font></TD>"
        Lngtotal = 0
        For I = 0 To DS.Tables(3).Rows.Count - 1
            Tempstr4 = Tempstr4 & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(DS.Tables(6).Rows(I)("AllowQty")) & "</B></Font></TD>"
            Lngtotal = Lngtotal + Val(DS.Tables(6).Rows(I)("AllowQty"))
        Next
        Tempstr4 = Tempstr4 & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(Lngtotal) & "</B></font></TD>"
        Tempstr4 = Tempstr4 & "<TD><Font Face=Verdana size=1 color=Black><B>Pieces</B></Font></TD></TR>"
        Tempstr4 = Tempstr4 & " </Table><P></P>"

        Return Tempstr4

    End Function

    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        ' The Clear button hands all of its work to Init.
        Init()
    End Sub

    Private Sub txtReqNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReqNo.GotFocus
        ' RGB packs the colour as an OLE value, which FromOle turns into a Color. The pale tint
        ' marks the focused box and LostFocus restores white; txtBuyer and txtIpoNo follow the
        ' same pattern.
        txtReqNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtReqNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReqNo.LostFocus
        txtReqNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.GotFocus
        txtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.LostFocus
        txtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub LinkLabel2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel2.MouseHover
        ' The link turns red on hover and goes back to dark blue, RGB(0, 0, 64), when the mouse
        ' leaves; the other link labels behave the same way.
        LinkLabel2.LinkColor = System.Drawing.Color.Red
    End Sub

    Private Sub LinkLabel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel2.MouseLeave
        LinkLabel2.LinkColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 64))
    End Sub

    Private Sub LinkReq_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkReq.MouseHover
        LinkReq.LinkColor = System.Drawing.Color.Red
    End Sub

    Private Sub LinkReq_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkReq.MouseLeave
        LinkReq.LinkColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 64))
    End Sub

    Private Sub txtIpoNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpoNo.GotFocus
        txtIpoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    Private Sub txtIpoNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpoNo.LostFocus
        txtIpoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub LinkLabel1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel1.MouseHover
        LinkLabel1.LinkColor = System.Drawing.Color.Red
    End Sub

    Private Sub LinkLabel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel1.MouseLeave
        LinkLabel1.LinkColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 64))
    End Sub
    Private Sub LinkLabel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel1.Click
        ' The IPO lookup opens either from this link or from Enter or F2 in txtIpoNo.
        IpoHelp()
    End Sub

    Private Sub txtIpoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyDown
        ' Or evaluates both comparisons; either Enter or F2 opens the lookup, and other keys reach
        ' the text box unchanged.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            IpoHelp()
        End If
    End Sub

End Class
