' Builds a work-order requisition report as one HTML page and saves it as Report.html in the
' application's common data folder. WorkOrderPrint fetches a DataSet from GetWODs and names its
' tables from paired name tables. It then appends sections in a fixed order: address, header,
' optional assortment grids, instructions, optional packing instructions and a signature block.
' Each section builder reads named tables from that DataSet and returns an HTML fragment, or a
' blank or empty result when its table is empty or an error is caught, so a failed section drops
' out without stopping the page.
Imports System.Text
Imports System.IO
Imports System.EventArgs
Imports ADODB

Partial Public Class frmWO
    Inherits System.Windows.Forms.Form

#Region "Functions & Sub"

    ''' <summary>
    ''' Renders per-country/destination assortment grids with the cutting allowance added to each
    ''' quantity, returning an HTML fragment, or a single space when AssortCount is missing or empty
    ''' or any error is caught.
    ''' </summary>
    Private Function GetWOAssortCountAllow(ByVal Ds As DataSet)
        Dim sCountry As String
        Dim sDest As String
        Dim Qty As Long
        Dim intTotQty As Integer
        Dim lngGrandTot As Long
        Dim lngLastGrandTot As Long
        Dim i As Integer
        Dim infoStringBuilder As New System.Text.StringBuilder()
        Dim intRow As Integer = 0
        Dim intChRow As Integer = 0
        Dim nTab As Integer = 0
        Dim intRatioTot As Integer
        Dim NewBalQty As String

        ' Running per-size column totals for the current country/destination group, one slot per
        ' AssortCountSize row.
        Dim ChTotal(Ds.Tables("AssortCountSize").Rows.Count - 1) As Double
        Dim j As Integer
        Dim ex As Exception
        Try

            If Ds.Tables.Contains("AssortCount") = False Then Return " "
            If Ds.Tables("AssortCount").Rows.Count = 0 Then Return " "

            For j = 0 To Ds.Tables("AssortCountSize").Rows.Count - 1
                ChTotal(j) = 0
            Next j

            If Val(Ds.Tables("AssortCount").Rows.Count) > 0 Then infoStringBuilder.Append("<H6>Cutting Allow </TD>")

            ' AssortCount rows are laid out as blocks of consecutive rows, one row per size in
            ' AssortCountSize order, and each iteration renders one block as a color line. For
            ' example, 12 rows and 4 sizes give 3 blocks. With no size rows the integer division
            ' throws, and the catch returns a space.
            For i = 1 To Ds.Tables("AssortCount").Rows.Count \ Ds.Tables("AssortCountSize").Rows.Count
                ' A change in country or destination against the previous block starts a new group
                ' with its own header tables. The first block always differs because sCountry and
                ' sDest start unset.
                If (Trim(sCountry) <> Trim(Ds.Tables("AssortCount").Rows(intRow).Item("Country"))) _
                Or (Trim(sDest) <> Trim(Ds.Tables("AssortCount").Rows(intRow).Item("Dest"))) Then
                    ' Before opening a new group, close the previous one with its grand-total row.
                    ' Zeroing each ChTotal slot here is what keeps one group's totals from leaking
                    ' into the next.
                    If intRow <> 0 Then
                        lngGrandTot = 0
                        infoStringBuilder.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></font></TD><td>&nbsp;</td>")
                        For j = 0 To Ds.Tables("AssortCountSize").Rows.Count - 1
                            Qty = ChTotal(j)
                            ChTotal(j) = 0
                            infoStringBuilder.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(Qty) & "</B></Font></TD>")
                            lngGrandTot = lngGrandTot + Val(Qty)
                            nTab = nTab + 1
                        Next
                        infoStringBuilder.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(lngGrandTot) & "</B></font></TD>")
                        infoStringBuilder.Append("<TD><Font Face=Verdana size=1 color=Black><B>Pieces</B></font></TD></TR>")
                        infoStringBuilder.Append("</Table><P></P>")
                    End If
                    ' Remember the group keys so that later blocks with the same country and
                    ' destination continue the same table.
                    sCountry = Trim(Ds.Tables("AssortCount").Rows(intRow).Item("Country"))
                    sDest = Trim(Ds.Tables("AssortCount").Rows(intRow).Item("Dest"))
                    infoStringBuilder.Append("<TABLE border=1 cellspacing = 0  cellPadding=0  width=400 bordercolordark=white bordercolorlight=gray>")
                    infoStringBuilder.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
                    infoStringBuilder.Append("<TD> Country :</TD><TD><Font Face=Verdana size=1 color=Black>" & Trim(Ds.Tables("AssortCount").Rows(intRow).Item("Country")) & "</font></TD> ")
                    infoStringBuilder.Append("<TD> Destination :</TD><TD><Font Face=Verdana size=1 color=Black>" & Trim(Ds.Tables("AssortCount").Rows(intRow).Item("Dest")) & "</font></TD> ")
                    ' The delivery date cell is shown only when chkDelDt is ticked, and it is read
                    ' from the block's first row.
                    If chkDelDt.Checked = True Then
                        infoStringBuilder.Append("<TD> Delivery Dt :</TD><TD><Font Face=Verdana size=1 color=Black>" & Trim(Ds.Tables("AssortCount").Rows(intRow).Item("Deldt")) & "</font></TD> ")
                    End If
                    infoStringBuilder.Append("</TR></Table><P></P>")
                    infoStringBuilder.Append("<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>")
                    infoStringBuilder.Append("<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Color </FONT> </TD> ")
                    infoStringBuilder.Append("<TD> <Font Face=Verdana size=1 color=Black> Allow </FONT> </TD> ")
                    ' One header column per size, in the same order as the quantity cells written
                    ' for every block.
                    For j = 0 To Ds.Tables("AssortCountSize").Rows.Count - 1
                        infoStringBuilder.Append("<TD Align=Center><Font Face=Verdana size=1 color=Black>" & Trim(Ds.Tables("AssortCountSize").Rows(j).Item("Asize")) & "</Font></TD>")
                    Next
                    infoStringBuilder.Append("<TD><Font Face=Verdana size=1 color=Black>Qty</font></TD>")
                    infoStringBuilder.Append("<TD><Font Face=Verdana size=1 color=Black>Unit</font></TD></TR>")
                End If
                infoStringBuilder.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & Trim(Ds.Tables("AssortCount").Rows(intRow).Item("Color")) & "</font></TD> ")
                ' The displayed allowance comes from the block's first row, but each size's
                ' quantity below uses its own row's Allw.
                infoStringBuilder.Append("<TD><Font Face=Verdana size=1 color=Black>" & Trim(Ds.Tables("AssortCount").Rows(intRow).Item("Allw")) & "</font></TD> ")
                ' Ratio-type blocks get an extra line of per-size ratios with their total, and a
                ' blank unit cell. The quantities then follow on a separate line labelled Qty.
                If Ds.Tables("AssortCount").Rows(intRow).Item("Type") = "R" Then
                    intRatioTot = 0
                    For j = 1 To Ds.Tables("AssortCountSize").Rows.Count
                        infoStringBuilder.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(Ds.Tables("AssortCount").Rows(intChRow).Item("Ratio")) & "</font></TD>")
                        intRatioTot = intRatioTot + Val(Ds.Tables("AssortCount").Rows(intChRow).Item("Ratio"))
                        ' intChRow walks the block for the ratios independently of intRow, which
                        ' still points at the block start for the quantity loop.
                        intChRow = intChRow + 1
                    Next
                    infoStringBuilder.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(intRatioTot) & "</font></TD>")
                    infoStringBuilder.Append("<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD></TR>")
                    infoStringBuilder.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>Qty</Font></TD><td>&nbsp;</td>")
                End If
                intTotQty = 0
                For j = 1 To Ds.Tables("AssortCountSize").Rows.Count
                    ' Quantity with the allowance added, rounded up. For example, DtlOrderQty 95
                    ' and Allw 5 give 95 + 4.75 = 99.75, which becomes 100. Each value is added to
                    ' its size column's ChTotal.
                    Qty = Math.Ceiling(Val(Ds.Tables("AssortCount").Rows(intRow).Item("DtlOrderQty")) + (Val(Ds.Tables("AssortCount").Rows(intRow).Item("DtlOrderQty")) * Val(Ds.Tables("AssortCount").Rows(intRow).Item("Allw")) / 100))
                    ChTotal(j - 1) = ChTotal(j - 1) + Qty
                    infoStringBuilder.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(Qty) & "</font></TD>")
                    intTotQty = intTotQty + Val(Qty)
                    ' Advancing intRow once per size leaves it at the first row of the next block
                    ' when the loop ends.
                    intRow = intRow + 1
                Next
                infoStringBuilder.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(intTotQty) & "</font></TD>")
                ' The unit cell always comes from the first Header row, whatever the group.
                infoStringBuilder.Append("<TD><Font Face=Verdana size=1 color=Black>" & Ds.Tables("Header").Rows(0)("Unit") & "</Font></TD></TR>")
                ' Realigns the ratio pointer with the start of the next block.
                intChRow = intRow
                ' After the last block the final group is closed here, because no further group
                ' change will trigger the closing code above. It totals into lngLastGrandTot, and
                ' ChTotal is not cleared.
                If i = Ds.Tables("AssortCount").Rows.Count \ Ds.Tables("AssortCountSize").Rows.Count Then
                    infoStringBuilder.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></font></TD><td>&nbsp;</td>")
                    For j = 0 To Ds.Tables("AssortCountSize").Rows.Count - 1
                        Qty = ChTotal(j)
                        infoStringBuilder.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(Qty) & "</B></Font></TD>")
                        lngLastGrandTot = lngLastGrandTot + Val(Qty)
                        nTab = nTab + 1
                    Next
                    infoStringBuilder.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(lngLastGrandTot) & "</B></font></TD>")
                    infoStringBuilder.Append("<TD><Font Face=Verdana size=1 color=Black><B>Pieces</B></font></TD></TR>")
                    infoStringBuilder.Append("</Table><P></P>")
                End If
            Next
            Return infoStringBuilder.ToString
        Catch ex
            Return " "
        End Try
    End Function

    ''' <summary>
    ''' Renders the General table as a two-column instruction table from its Ins1 and Ins2 fields.
    ''' On an empty table or a caught error it returns Nothing, which the caller's Append adds as no
    ''' text.
    ''' </summary>
    Private Function GetWOIns(ByVal WODs As DataSet) As String
        Dim infoStringBuilder As New System.Text.StringBuilder()
        Dim intRow As Integer
        Dim ex As Exception

        Try
            If WODs.Tables("General").Rows.Count = 0 Then Exit Function

            With infoStringBuilder
                .Append("<H6>Instruction Details: </H6>")
                .Append("<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>")
                .Append("<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Description</FONT> </TD> ")
                .Append("<TD> <Font Face=Verdana size=1 color=Black>Instructions</FONT> </TD></TR> ")
                With WODs.Tables("General")
                    ' The loop starts at index 1, so the table's first row is never written out.
                    For intRow = 1 To .Rows.Count - 1
                        With .Rows(intRow)
                            infoStringBuilder.Append("<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("Ins1")) & " </FONT> </TD> ")
                            infoStringBuilder.Append("<TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("Ins2")) & "</FONT> </TD></TR> ")
                        End With

                    Next
                    infoStringBuilder.Append(" </Table><P></P>")
                End With
            End With
            Return infoStringBuilder.ToString
        Catch ex
        End Try
    End Function

    ''' <summary>
    ''' Same layout as GetWOIns but over the Pack table. It returns an empty string when there are
    ''' no rows and a single space on error.
    ''' </summary>
    Private Function GetWOPackIns(ByVal WODs As DataSet)
        Dim infoStringBuilder As New System.Text.StringBuilder()
        Dim intRow As Integer
        Dim ex As Exception

        Try
            ' The empty result leaves out the heading as well, so no empty packing section
            ' appears.
            If WODs.Tables("Pack").Rows.Count = 0 Then Return infoStringBuilder.ToString

            With infoStringBuilder
                .Append("<H6>Packing Instruction Details: </H6>")
                .Append("<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>")
                .Append("<TR bordercolordark=White  bordercolorlight=Gray><TD> <Font Face=Verdana size=1 color=Black>Description</FONT> </TD> ")
                .Append("<TD> <Font Face=Verdana size=1 color=Black>Instructions</FONT> </TD></TR> ")
                With WODs.Tables("Pack")
                    For intRow = 1 To .Rows.Count - 1
                        With .Rows(intRow)
                            infoStringBuilder.Append("<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("Ins1")) & " </FONT> </TD> ")
                            infoStringBuilder.Append("<TD> <Font Face=Verdana size=1 color=Black>" & Trim(.Item("Ins2")) & "</FONT> </TD></TR> ")
                        End With

                    Next
                    infoStringBuilder.Append(" </Table><P></P>")
                End With
            End With
            Return infoStringBuilder.ToString
        Catch ex
            Return " "
        End Try
    End Function

    ''' <summary>
    ''' Produces the requisition HTML file. The order of the Append calls below is the order of the
    ''' sections on the page.
    ''' </summary>
    Private Sub WorkOrderPrint()
        Dim s2fw1 As FileStream
        Dim s2fr1 As StreamWriter
        Dim strinfo As System.Text.StringBuilder
        Dim WODs As New DataSet
        Dim intRow As Integer
        Dim ex As Exception

        WODs = GetWODs()
        ' GetWODs reports failure through a table named Error whose first row carries the message.
        ' That message is shown and nothing is written.
        If WODs.Tables.Contains("Error") Then
            MsgBox(WODs.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Me.Text) : Exit Sub
        Else
            If WODs.Tables.Count > 0 Then
                ' Tables arrive in pairs: table i holds a name in row 0, column 0, and table i+1
                ' is renamed to it. For example, a table 0 holding "Header" names table 1
                ' "Header", which is how the section builders find tables by name.
                For i As Integer = 0 To WODs.Tables.Count - 1 Step 2
                    WODs.Tables(i + 1).TableName = WODs.Tables(i).Rows(0).Item(0)
                Next
            End If
        End If
        ' This check runs after the renaming, so an empty DataSet skips the loop above and reaches
        ' this message.
        If WODs.Tables.Count = 0 Then MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text) : Exit Sub
        strinfo = New System.Text.StringBuilder()
        Try
            ' Any existing report is deleted first. If that fails, the error is shown and the sub
            ' stops before a new file is opened.
            If System.IO.File.Exists(Application.CommonAppDataPath & "\Report.html") Then
                System.IO.File.Delete(Application.CommonAppDataPath & "\Report.html")
            End If
        Catch ex
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text) : Exit Sub
        End Try
        Try
            ' FileMode.Create makes a new file or truncates an existing one.
            s2fw1 = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            s2fr1 = New StreamWriter(s2fw1)

            strinfo.Append(" <Html><Body>")
            strinfo.Append("<STYLE TYPE=""text/css"">" + Chr(13) + Chr(10))
            strinfo.Append("td {Font:0.3cm ""Verdana""; }" + Chr(13) + Chr(10))
            strinfo.Append("</Style>")
            strinfo.Append("<H4 Align=Center > <Font Face=Verdana> Factory Order Sheet Requisition</Font></H4>")


            strinfo.Append(GetWOAddress(WODs))
            strinfo.Append(GetWOHeader(WODs))

            ' The actual-quantity and allowance assortment sections are controlled independently
            ' by their own check boxes.
            If ChkActual.Checked = True Then
                strinfo.Append(GetWOAssortDet(WODs))
            End If
            If ChkAllow.Checked = True Then
                strinfo.Append(GetWOAssortAllowDet(WODs))
            End If

            ' The country-level allowance grid is added only when both chkCountry and ChkAllow are
            ' ticked. It always follows the plain country grid.
            If chkCountry.Checked = True Then
                strinfo.Append(GetWOAssortCount(WODs))
                If ChkAllow.Checked = True Then
                    strinfo.Append(GetWOAssortCountAllow(WODs))
                End If
            End If


            ' Instructions are always included, while packing instructions depend on chkPack.
            strinfo.Append(GetWOIns(WODs))
            If chkPack.Checked = True Then
                strinfo.Append(GetWOPackIns(WODs))
            End If

            strinfo.Append("<TABLE border=0 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray> ")
            strinfo.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
            strinfo.Append("<TD Align=Left> <Font Face=Verdana size=1 color=Black>Signature of Merchandiser </FONT> </TD> ")
            strinfo.Append("<td  align = left >Checked By</td>")
            strinfo.Append("<td align =right>Received By</td>")
            strinfo.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black>Signature of Production Manager </FONT> </TD></TR> ")
            strinfo.Append(" <TR bordercolordark=White  bordercolorlight=Gray><TD>&nbsp;</TD></TR>")
            ' The merchandiser column is filled with the current user's name from gblUserDet.
            strinfo.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(gblUserDet.strUserName) & " </FONT> </TD> ")
            strinfo.Append("<td  align = left >&nbsp;</td>")
            strinfo.Append("<td align =right>&nbsp;</td>")

            ' The right-hand signature is labelled with whatever is in the company text box at
            ' print time.
            strinfo.Append("<TD Align=Right> <Font Face=Verdana size=1 color=Black> For " & Trim(txtCompany.Text) & " </FONT> </TD></TR> ")
            strinfo.Append("</Table><P></P>")

            strinfo.Append("<TABLE border=0 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray> ")
            strinfo.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD Align=Right> <Font Face=Verdana size=1 color=Black>Authorised Signatory</FONT></TD></TR> ")
            strinfo.Append("</Table><P></P>")
            strinfo.Append("</Body></Html>")
            ' The whole page is built in memory and written in one call, so an exception in any
            ' builder above means none of it reaches the file.
            s2fr1.Write(strinfo)

        Catch ex
            ' The cursor is reset to default before the error is shown.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        Finally
            ' Closing the writer flushes its buffered text to the file. The Nothing checks cover a
            ' failure that happens before either object is assigned.
            If s2fr1 IsNot Nothing Then s2fr1.Close()
            If s2fw1 IsNot Nothing Then s2fw1.Close()
        End Try

    End Sub
#End Region

#Region "Object Functions"
#End Region

End Class
