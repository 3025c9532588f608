' Renders work-order assortment data from a DataSet into HTML table markup. Both functions read
' flat tables where each colour takes a run of consecutive rows, one per size, in the same order
' as the size table. They walk these rows with integer cursors that advance by the size count for
' each colour. GetWOAssortAllowDet builds a single allowance table closed by totals from the Total
' table. GetWOAssortCount builds one table per country and destination run, each closed by totals
' from AssortCountQty, and the form's ChkRate and chkDelDt checkboxes decide which optional
' columns appear.
Imports System.Data.SqlClient
Imports System.Text
Partial Public Class frmWO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the allowance table: a header row of sizes, one block per colour, then a grand total
    ''' row. It reads the Size, Allow, Total and Header tables, and any exception, such as a missing
    ''' table or column, makes it return a single space instead of partial markup.
    ''' </summary>
    Private Function GetWOAssortAllowDet(ByVal WODs As DataSet) As String
        Dim sbRes As New System.Text.StringBuilder
        Dim AQty As Integer
        Dim RwQty, GTQty As Long
        Dim i, k, l, x, cn, j, y, m As Integer
        'For Allow
        'For Allow
        Try
            sbRes.Append("<TABLE border=1 cellspacing = 0 cellPadding=0 width=675 bordercolordark=#ffffff bordercolorlight=gray>")
            sbRes.Append("<TR bordercolordark=#ffffff bordercolorlight=gray> <TD> <Font Face=Verdana size=1 color=Black> Color </FONT> </TD> ")
            sbRes.Append(" <TD> <Font Face=Verdana size=1 color=Black> Allow </FONT> </TD> ")

            ' One header column per Size row; the Allow and Total tables must list sizes in this
            ' same order for the cells to line up under these headings.
            For cn = 0 To WODs.Tables("Size").Rows.Count - 1
                sbRes.Append("<TD Align=Center><Font Face=Verdana size=1 color=Black>" & Trim(WODs.Tables("Size").Rows(cn)("Asize")) & "</Font></TD>")
            Next
            sbRes.Append("<TD align=center><Font Face=Verdana size=1 color=Black>Qty</Font></TD>")
            ' The Rate cell is added in the header, in each ratio row, in each quantity row and in
            ' the total row under the same check, so every row keeps the same cell count.
            If ChkRate.Checked = True Then
                sbRes.Append("<TD align=center><Font Face=Verdana size=1 color=Black>Rate</Font></TD>")
            End If

            sbRes.Append("<TD><Font Face=Verdana size=1 color=Black>Unit</Font></TD></TR>")
            ' x is the Allow row cursor, k keeps the first row of the current colour for its Rate,
            ' and j is the ratio cursor that follows x.
            k = 0 : x = 0 : j = 0
            ' Integer division gives the number of colour blocks; with 3 sizes and 7 Allow rows it
            ' runs twice and the seventh row is not shown. An empty Size table makes the division
            ' throw, which the catch turns into a single space.
            For l = 1 To WODs.Tables("Allow").Rows.Count \ WODs.Tables("Size").Rows.Count
                sbRes.Append("<TR bordercolordark=#ffffff bordercolorlight=gray><TD><Font Face=Verdana size=1 color=Black>" & Trim(WODs.Tables("Allow").Rows(x)("Color")) & "</font></TD> ")
                k = x
                sbRes.Append("<TD><Font Face=Verdana size=1 color=Black>" & Trim(WODs.Tables("Allow").Rows(x)("Allow")) & "</font></TD> ")
                ' Ratio-type colours get an extra line showing ratios per size and their sum in
                ' the Qty column, then a new row labelled Qty with a blank Allow cell so the
                ' quantities below stay aligned.
                If WODs.Tables("Allow").Rows(x)("AssortType") = "R" Then
                    cn = 0
                    For y = 1 To WODs.Tables("Size").Rows.Count
                        ' j equals x at this point, so the ratios come from the same rows as the
                        ' quantities that follow.
                        sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(WODs.Tables("Allow").Rows(j)("Ratio")) & "</font></TD>")
                        cn += Val(WODs.Tables("Allow").Rows(j)("Ratio"))
                        j = j + 1
                    Next
                    sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(cn) & "</font></TD>")
                    If ChkRate.Checked = True Then
                        sbRes.Append("<TD><Font Face=Verdana size=1 color=Black>&nbsp;</font></TD>")
                    End If
                    sbRes.Append("<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD></TR>")
                    sbRes.Append("<TR bordercolordark=#ffffff bordercolorlight=gray><TD><Font Face=Verdana size=1 color=Black>Qty</Font></TD><td>&nbsp;</td>")
                End If
                AQty = 0
                ' Advances x by exactly one size count, so the next block starts on the next
                ' colour; with 3 sizes the second block reads rows 3 to 5.
                For i = 1 To WODs.Tables("Size").Rows.Count
                    sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(WODs.Tables("Allow").Rows(x)("WOQty")) & "</Font></TD>")
                    AQty = AQty + Val(WODs.Tables("Allow").Rows(x)("WOQty"))
                    x = x + 1
                Next
                sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(AQty) & "</font></TD>")
                If ChkRate.Checked = True Then
                    ' The rate shown is from the block's first row (k), formatted to two decimals.
                    sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Format(Val(WODs.Tables("Allow").Rows(k)("Rate")), "#0.00") & "</font></TD>")
                End If
                sbRes.Append("<TD><Font Face=Verdana size=1 color=Black>" & WODs.Tables("Header").Rows(0)("Unit") & "</Font></TD></TR>")
                j = x
            Next
            sbRes.Append("<TR bordercolordark=#ffffff bordercolorlight=gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></Font></TD><td>&nbsp;</td>")
            ' Column totals come from the Total table, one row per size in Size order, not from
            ' summing the Allow rows above.
            For y = 0 To WODs.Tables("Size").Rows.Count - 1
                sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(WODs.Tables("Total").Rows(y)("AllowQty")) & "</B></Font></TD>")
                GTQty = GTQty + Val(WODs.Tables("Total").Rows(y)("AllowQty"))
            Next
            sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(GTQty) & "</B></font></TD>")
            If ChkRate.Checked = True Then
                sbRes.Append("<TD><Font Face=Verdana size=1 color=Black><B>&nbsp;</B></font></TD>")
            End If
            sbRes.Append("<TD><Font Face=Verdana size=1 color=Black><B>Pieces</B></Font></TD></TR>")
            sbRes.Append(" </Table><P></P>")
            Return sbRes.ToString
        Catch ex As Exception
            Return " "
        End Try
    End Function
    ''' <summary>
    ''' Builds country-and-destination sections from AssortCount, read in blocks of one row per
    ''' size; a new section starts whenever a block's Country or Dest differs from the previous
    ''' block's. With no declared return type it returns Object: the StringBuilder itself on
    ''' success, the string " " on the early exits and on errors.
    ''' </summary>
    Private Function GetWOAssortCount(ByVal WODs As DataSet)
        Dim sbRes As New System.Text.StringBuilder
        Dim cnt As Integer
        Dim RwQty, GTQty As Long
        Dim i, k, l, x, cn, j, y, m As Integer
        Dim cCountry, cDest As String
        ' k walks AssortCount rows, j follows it for ratios, and m walks AssortCountQty, which
        ' must hold one row per size for each section in output order.
        k = 0 : j = 0 : m = 0
        If Not WODs.Tables.Contains("AssortCount") Then Return " "
        If WODs.Tables("AssortCount").Rows.Count = 0 Then Return " "
        Try
            If Val(WODs.Tables("AssortCount").Rows.Count) > 0 Then
                sbRes.Append("<H6>Country Wise Qty.</H6>")
            End If
            ' Example: 2 sizes and 6 rows give 3 blocks; if blocks 1 and 2 share country and
            ' destination and block 3 differs, section one is closed at block 3 from
            ' AssortCountQty rows 0–1 and the final total uses rows 2–3.
            For l = 1 To WODs.Tables("AssortCount").Rows.Count \ WODs.Tables("AssortCountSize").Rows.Count
                If (Trim(cCountry) <> Trim(WODs.Tables("AssortCount").Rows(k)("Country"))) Or (Trim(cDest) <> Trim(WODs.Tables("AssortCount").Rows(k)("Dest"))) Then

                    ' A section is only closed once at least one block has been written; RwQty is
                    ' reset so each section's total covers only its own rows.
                    If k <> 0 Then
                        RwQty = 0
                        sbRes.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></font></TD>")
                        For y = 0 To WODs.Tables("AssortCountSize").Rows.Count - 1
                            sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(WODs.Tables("AssortCountQty").Rows(m)("RowQty")) & "</B></Font></TD>")
                            RwQty = RwQty + Val(WODs.Tables("AssortCountQty").Rows(m)("RowQty"))
                            m = m + 1
                        Next
                        sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(RwQty) & "</B></font></TD>")
                        sbRes.Append("<TD><Font Face=Verdana size=1 color=Black><B>Pieces</B></font></TD></TR>")
                        sbRes.Append("</Table><P></P>")

                    End If

                    ' The section's keys are stored trimmed, matching the comparison above, so
                    ' later blocks with the same values stay in this section.
                    cCountry = Trim(WODs.Tables("AssortCount").Rows(k)("Country"))
                    cDest = Trim(WODs.Tables("AssortCount").Rows(k)("Dest"))
                    sbRes.Append("<TABLE border=1 cellspacing = 0 cellPadding=0 width=400 bordercolordark=white bordercolorlight=gray>")
                    sbRes.Append("<TD> Country :</TD><TD><Font Face=Verdana size=1 color=Black>" & Trim(WODs.Tables("AssortCount").Rows(k)("Country")) & "</font></TD> ")
                    sbRes.Append("<TD> Destination :</TD><TD><Font Face=Verdana size=1 color=Black>" & Trim(WODs.Tables("AssortCount").Rows(k)("Dest")) & "</font></TD> ")
                    ' The delivery date comes from the first row of the section's first block.
                    If chkDelDt.Checked = True Then
                        sbRes.Append("<TD> Delivery Dt :</TD><TD><Font Face=Verdana size=1 color=Black>" & Trim(WODs.Tables("AssortCount").Rows(k)("Deldt")) & "</font></TD> ")
                    End If
                    sbRes.Append("</Table><P></P>")
                    sbRes.Append("<TABLE border=1 cellspacing = 0 cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>")
                    sbRes.Append("<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Color </FONT> </TD> ")
                    For cn = 0 To WODs.Tables("AssortCountSize").Rows.Count - 1
                        sbRes.Append("<TD Align=Center><Font Face=Verdana size=1 color=Black>" & Trim(WODs.Tables("AssortCountSize").Rows(cn)("Asize")) & "</Font></TD>")
                    Next
                    sbRes.Append("<TD><Font Face=Verdana size=1 color=Black>Qty</font></TD>")
                    sbRes.Append("<TD><Font Face=Verdana size=1 color=Black>Unit</font></TD></TR>")
                End If
                sbRes.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & Trim(WODs.Tables("AssortCount").Rows(k)("Color")) & "</font></TD> ")
                ' Type "R" adds a ratio line before the quantities, laid out as in the allowance
                ' table but without an Allow column.
                If WODs.Tables("AssortCount").Rows(k)("Type") = "R" Then
                    cn = 0
                    For y = 1 To WODs.Tables("AssortCountSize").Rows.Count
                        sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(WODs.Tables("AssortCount").Rows(j)("Ratio")) & "</font></TD>")
                        cn = cn + Val(WODs.Tables("AssortCount").Rows(j)("Ratio"))
                        j = j + 1
                    Next
                    sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(cn) & "</font></TD>")
                    sbRes.Append("<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD></TR>")
                    sbRes.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>Qty</Font></TD>")
                End If
                ' x is used here as the colour's quantity sum, not as a row cursor.
                x = 0
                For i = 1 To WODs.Tables("AssortCountSize").Rows.Count
                    sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(WODs.Tables("AssortCount").Rows(k)("DtlOrderQty")) & "</font></TD>")
                    x = x + Val(WODs.Tables("AssortCount").Rows(k)("DtlOrderQty"))
                    k = k + 1
                Next
                sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(x) & "</font></TD>")
                sbRes.Append("<TD><Font Face=Verdana size=1 color=Black>" & WODs.Tables("Header").Rows(0)("Unit") & "</Font></TD></TR>")
                ' Moves the ratio cursor to the start of the next block.
                j = k
                ' The last block closes the open section. GTQty is added to only here, so this
                ' total covers just the last section's AssortCountQty rows.
                If l = WODs.Tables("AssortCount").Rows.Count \ WODs.Tables("AssortCountSize").Rows.Count Then
                    sbRes.Append("<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></font></TD>")
                    For y = 0 To WODs.Tables("AssortCountSize").Rows.Count - 1
                        sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(WODs.Tables("AssortCountQty").Rows(m)("RowQty")) & "</B></Font></TD>")
                        GTQty = GTQty + Val(WODs.Tables("AssortCountQty").Rows(m)("RowQty"))
                        m = m + 1
                    Next
                    sbRes.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(GTQty) & "</B></font></TD>")
                    sbRes.Append("<TD><Font Face=Verdana size=1 color=Black><B>Pieces</B></font></TD></TR>")
                    sbRes.Append("</Table><P></P>")
                End If
            Next
            Return sbRes
        Catch ex As Exception
            Return " "
        End Try

    End Function
End Class
