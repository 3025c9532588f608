' Builds the HTML fragments of an order sheet and sets the report form up when it loads. Both
' report functions fetch the order's sheet as XML from WovenService.OrderSheet, turn it into a
' DataSet and walk its tables with running row indexes. Each one returns the HTML as a string.
' AssortDet emits a single colour-by-size table, while CountryORderSheet emits one table per
' country and destination group. On a fetch failure they show a message and return Nothing. The
' form-level AlrShown flag persists between calls, so the notice about missing country data
' appears only once. FrmOrderSheet_Load reads Me.Tag to choose which panels and format choices the
' form offers.
Imports System.Data.SqlClient
Imports System.Web.Services.Protocols
Imports System.Xml
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic


Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form

#Region "Controls"

#End Region

#Region "Selection of orders for which text need to be put in Order Sheet"
    ''' <summary>
    ''' Returns an HTML table with one line per colour and one column per size, built from the order
    ''' sheet tables. Tables(6) gives the size columns, Tables(1) the per-colour-and-size detail
    ''' rows, and Tables(2) the grand total per size. Allow switches quantities to the WOQty and
    ''' RowQty columns and adds an Allow column; otherwise it uses OQty and TotQty. The result has
    ''' no As clause, so callers receive a String, or Nothing when the fetch fails.
    ''' </summary>
    Private Function AssortDet(ByVal lngOrderID As Long, ByVal Allow As Boolean)
        Dim lngTotQty As Long
        Dim sngAbsQty, sngTotQty, sngRate, sngAllow As Double
        Dim dsAssort As New DataSet
        Dim intLoop1, intLoop2, intLoop3, intLoop4, intLoop5, intRowLoop, intQty As Integer
        Dim objClsGblSearch As New clsGblSearch
        Dim strtmpWord, strValue, strSql As String
        Dim objSampleType As clsGblSearch.SampleType
        Dim PFAdmin As String


        Dim x As New XmlDocument
        Dim ws As New WovenServ.WovenService

        Cursor = Cursors.WaitCursor


        Try
            ' The service result is reloaded through its OuterXml so cnvtToDs works on a fresh
            ' XmlDocument.
            PFAdmin = ws.OrderSheet(lngOrderID).OuterXml
            Dim xmlDoc As New XmlDocument
            xmlDoc.LoadXml(PFAdmin)
            dsAssort = cnvtToDs(xmlDoc)

        Catch eP As Exception
            ' The cursor is reset here because Exit Function returns Nothing without reaching the
            ' rest of the method.
            Cursor = Cursors.Default
            MsgBox(eP.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try


        ' The heading tells the reader which quantity set follows, matching the columns chosen by
        ' Allow below.
        If Allow = True Then
            strtmpWord = strtmpWord & "<H6>With Allowance Quantity</H6>"
        Else
            strtmpWord = strtmpWord & "<H6>Actual Quantity</H6>"
        End If

        strtmpWord = strtmpWord & "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=White  bordercolorlight=Gray>"
        strtmpWord = strtmpWord & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black width = 30%> Color </FONT> </TD> "

        ' One header cell per row of Tables(6); the cell count per line below relies on this same
        ' row count.
        For intLoop1 = 0 To dsAssort.Tables(6).Rows.Count - 1
            strtmpWord = strtmpWord & "<TD Align=Center><Font Face=Verdana size=1 color=Black width = 8%>" & Trim(dsAssort.Tables(6).Rows(intLoop1).Item("Asize")) & "</Font></TD>"
        Next

        strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black width = 10%>Qty</font></TD>"
        If Allow = True Then strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black width = 10%>Allow</font></TD>"
        strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black width = 10%>Rate</font></TD>"

        ' intLoop2 points at the current colour's first row in Tables(1) for quantities, and
        ' intLoop3 does the same for ratios.
        intLoop2 = 0
        intLoop3 = 0
        sngTotQty = 0


        ' Tables(1) holds one row per colour and size, with a colour's sizes in consecutive rows.
        ' With 3 sizes and 6 rows this runs twice: rows 0 to 2, then rows 3 to 5. Integer division
        ' drops any incomplete trailing group. An empty Tables(6) makes the division throw outside
        ' the Try, so the exception reaches the caller.
        For intLoop4 = 1 To dsAssort.Tables(1).Rows.Count \ dsAssort.Tables(6).Rows.Count
            strtmpWord = strtmpWord & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & Trim(dsAssort.Tables(1).Rows(intLoop2).Item("Color")) & "</font></TD> "
            ' Rate and Allow are taken only from the colour's first row, so they are assumed equal
            ' across its sizes.
            sngRate = Val(dsAssort.Tables(1).Rows(intLoop2).Item("Rate"))
            sngAllow = Val(dsAssort.Tables(1).Rows(intLoop2).Item("Allow"))
            ' Ratio assortments get an extra line of per-size ratios with their sum under Qty. The
            ' quantity cells then go on a new line labelled Qty. For example, ratios 1, 2 and 1
            ' show a sum of 4.
            If dsAssort.Tables(1).Rows(intLoop2).Item("AssortType") = "R" Then
                intRowLoop = 0
                For intLoop5 = 1 To dsAssort.Tables(6).Rows.Count
                    strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(dsAssort.Tables(1).Rows(intLoop3).Item("Ratio")) & "</font></TD>"
                    intRowLoop = intRowLoop + Val(dsAssort.Tables(1).Rows(intLoop3).Item("Ratio"))
                    ' intLoop3 moves independently of intLoop2 here, which is why it is
                    ' resynchronised after the quantity loop.
                    intLoop3 = intLoop3 + 1
                Next
                strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(intRowLoop) & "</font></TD>"
                If Allow = True Then strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD>"
                strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD></TR>"
                strtmpWord = strtmpWord & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>Qty</Font></TD>"
            End If
            intQty = 0
            ' Each pass consumes one Tables(1) row, leaving intLoop2 at the next colour's first
            ' row.
            For intLoop1 = 1 To dsAssort.Tables(6).Rows.Count
                If Allow = True Then
                    strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(dsAssort.Tables(1).Rows(intLoop2).Item("WOQty")) & "</font></TD>"
                    intQty = intQty + Val(dsAssort.Tables(1).Rows(intLoop2).Item("WOQty"))
                    intLoop2 = intLoop2 + 1
                Else
                    strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(dsAssort.Tables(1).Rows(intLoop2).Item("OQty")) & "</font></TD>"
                    intQty = intQty + Val(dsAssort.Tables(1).Rows(intLoop2).Item("OQty"))
                    intLoop2 = intLoop2 + 1
                End If
            Next
            strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(intQty) & "</font></TD>"
            ' The #0.000 format prints 5 as 5.000 and 0.25 as 0.250.
            If Allow = True Then strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Format(Val(sngAllow), "#0.000") & "</font></TD>"
            strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Format(Val(sngRate), "#0.000") & "</font></TD></TR>"
            If Val(sngAllow) = 0 Then
                sngAbsQty = Val(intQty)
            Else
                sngAbsQty = Val(intQty) + Val(sngAllow) * Val(intQty) / 100
            End If
            sngTotQty = sngTotQty + sngAbsQty

            ' Keeps the ratio index on the next colour's first row, because ratios are read only
            ' for R-type colours.
            intLoop3 = intLoop2
        Next
        strtmpWord = strtmpWord & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></font></TD>"


        ' Grand totals come from Tables(2), one row per size, and are not recomputed from the
        ' lines above. Their sum fills the Qty column.
        For intLoop1 = 0 To dsAssort.Tables(2).Rows.Count - 1
            If Allow = True Then
                strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(dsAssort.Tables(2).Rows(intLoop1).Item("RowQty")) & "</B></Font></TD>"
                lngTotQty = lngTotQty + Val(dsAssort.Tables(2).Rows(intLoop1).Item("RowQty"))
            Else
                strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(dsAssort.Tables(2).Rows(intLoop1).Item("TotQty")) & "</B></Font></TD>"
                lngTotQty = lngTotQty + Val(dsAssort.Tables(2).Rows(intLoop1).Item("TotQty"))
            End If
        Next


        strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(lngTotQty) & "</B></font></TD>"
        If Allow = True Then strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black><B>" & Trim("") & "&nbsp;</B></font></TD>"
        strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black><B>" & Trim("") & "&nbsp;</B></font></TD></TR>"
        strtmpWord = strtmpWord & " </Table><P></P>"
        Return (strtmpWord)

    End Function
    ''' <summary>
    ''' Returns HTML with one block per country and destination group. Each block has a table of
    ''' country, destination and delivery date, then a colour-by-size table closed by a Grand Total
    ''' line. Tables(0) gives the sizes, Tables(3) the per-colour-and-size detail rows in group
    ''' order, and Tables(4) the per-size group totals. It returns Nothing when the fetch fails,
    ''' when the country data is absent or when any error occurs.
    ''' </summary>
    Private Function CountryORderSheet(ByVal lngOrderID As Long, ByVal Allow As Boolean)
        Dim strSql, strValue, strHdrAllow, strQty As String
        Dim dsAssort As New DataSet
        Dim lngAbsQty, lngTotQty As Long
        Dim intLoop1, intLoop2, intloop3, intLoop4, intLoop5, intRowLoop, intColLoop, intQty As Integer
        Dim objClsGblSearch As New clsGblSearch
        Dim strtmpWord, strQuery As String
        Dim objSampleType As clsGblSearch.SampleType
        Dim PFAdmin As String


        Dim x As New XmlDocument
        Dim ws As New WovenServ.WovenService
        Try

            Cursor = Cursors.WaitCursor


            Try
                ' The cursor is reset only in this inner handler; the outer handler leaves it as
                ' it is.
                PFAdmin = ws.OrderSheet(lngOrderID).OuterXml
                Dim xmlDoc As New XmlDocument
                xmlDoc.LoadXml(PFAdmin)
                dsAssort = cnvtToDs(xmlDoc)
            Catch eP As Exception
                Cursor = Cursors.Default
                MsgBox(eP.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End Try
            ' The tables used below come from GetDataSet on the same XML string, replacing the
            ' cnvtToDs result.
            dsAssort = GetDataSet(PFAdmin, "")

            ' Two or fewer columns in Tables(3) count as having no country data. The form-level
            ' AlrShown flag limits the notice to the first such call.
            If dsAssort.Tables(3).Columns.Count <= 2 Then
                If AlrShown = False Then MsgBox("Records required for country wise report was not found.So country wise details will not be printed!", MsgBoxStyle.Information, Me.Text)
                AlrShown = True
                Exit Function

            End If

            intLoop1 = 0
            intLoop2 = 0
            intloop3 = 0
            ' Headings are written only when country rows exist; otherwise the loop below does not
            ' run and the result is empty.
            If Val(dsAssort.Tables(3).Rows.Count) > 0 Then
                strtmpWord = strtmpWord & "<H6>Country Wise Qty.</H6>"
                If Allow = True Then
                    strtmpWord = strtmpWord & "<H6>With Allowance Quantity</H6>"
                Else
                    strtmpWord = strtmpWord & "<H6>Actual Quantity</H6>"
                End If
            End If
            ' One pass per colour line: with 2 sizes and 6 rows in Tables(3) there are 3 lines.
            ' intLoop1 walks quantity rows, intLoop2 walks ratio rows and intloop3 walks
            ' Tables(4).
            For intLoop4 = 1 To dsAssort.Tables(3).Rows.Count \ dsAssort.Tables(0).Rows.Count
                ' strValue and strQuery hold the current group's country and destination. A change
                ' in either one, checked at a line's first row, starts a new block.
                If Trim(strValue) <> Trim(dsAssort.Tables(3).Rows(intLoop1).Item("Country")) Or Trim(strQuery) <> Trim(dsAssort.Tables(3).Rows(intLoop1).Item("Dest")) Then
                    lngAbsQty = 0
                    ' Every block except the first closes the previous block's table with its
                    ' totals before the new header is written.
                    If intLoop1 <> 0 Then
                        strtmpWord = strtmpWord & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></font></TD>"
                        For intLoop5 = 0 To dsAssort.Tables(0).Rows.Count - 1
                            If Allow = True Then
                                ' Tables(4) is read sequentially across all blocks, one row per
                                ' size per block. Block A uses rows 0 to 1 and block B rows 2 to 3
                                ' when there are 2 sizes.
                                strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(dsAssort.Tables(4).Rows(intloop3).Item("TotQty")) & "</B></Font></TD>"
                                lngAbsQty = lngAbsQty + Val(dsAssort.Tables(4).Rows(intloop3).Item("TotQty"))
                                intloop3 = intloop3 + 1
                            Else
                                strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(dsAssort.Tables(4).Rows(intloop3).Item("RowQty")) & "</B></Font></TD>"
                                lngAbsQty = lngAbsQty + Val(dsAssort.Tables(4).Rows(intloop3).Item("RowQty"))
                                intloop3 = intloop3 + 1
                            End If
                        Next
                        If Allow = True Then strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> &nbsp;</B></font></TD>"
                        strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(lngAbsQty) & "</B></font></TD>"
                        strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black><B>Pieces</B></font></TD></TR>"
                        strtmpWord = strtmpWord & "</Table><P></P>"
                    End If
                    strValue = Trim(dsAssort.Tables(3).Rows(intLoop1).Item("Country"))
                    strQuery = Trim(dsAssort.Tables(3).Rows(intLoop1).Item("Dest"))
                    ' A small table shows the group's country, destination and delivery date,
                    ' taken from the line's first row.
                    strtmpWord = strtmpWord & "<TABLE border=1 cellspacing = 0 height =5 width=400>"
                    strtmpWord = strtmpWord & "<TD> Country :</TD><TD><Font Face=Verdana size=1 color=Black>" & Trim(dsAssort.Tables(3).Rows(intLoop1).Item("Country")) & "</font></TD> "
                    strtmpWord = strtmpWord & "<TD> Destination :</TD><TD><Font Face=Verdana size=1 color=Black>" & Trim(dsAssort.Tables(3).Rows(intLoop1).Item("Dest")) & "</font></TD> "
                    strtmpWord = strtmpWord & "<TD> Delivery Dt :</TD><TD><Font Face=Verdana size=1 color=Black>" & Trim(dsAssort.Tables(3).Rows(intLoop1).Item("DelDt")) & "</font></TD> "
                    strtmpWord = strtmpWord & "</Table><P></P>"

                    ' Column order here is sizes, then Allow when requested, then Qty and Unit.
                    strtmpWord = strtmpWord & "<TABLE border=1 cellspacing = 0 height =5 width=675>"
                    strtmpWord = strtmpWord & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black width = 30%> Color </FONT> </TD> "
                    For intLoop5 = 0 To dsAssort.Tables(0).Rows.Count - 1
                        strtmpWord = strtmpWord & "<TD Align=Center><Font Face=Verdana size=1 color=Black width = 8%>" & Trim(dsAssort.Tables(0).Rows(intLoop5).Item("Asize")) & "</Font></TD>"
                    Next
                    If Allow = True Then strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black width = 10%>Allow</font></TD>"
                    strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black width = 10%>Qty</font></TD>"
                    strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black width = 10%>Unit</font></TD></TR>"
                End If
                strtmpWord = strtmpWord & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & Trim(dsAssort.Tables(3).Rows(intLoop1).Item("Color")) & "</font></TD> "
                ' R-type lines add a ratio line summed under the next column, and the quantities
                ' then go on a separate Qty line.
                If dsAssort.Tables(3).Rows(intLoop1).Item("Type") = "R" Then
                    intRowLoop = 0
                    For intLoop5 = 1 To dsAssort.Tables(0).Rows.Count
                        strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(dsAssort.Tables(3).Rows(intLoop2).Item("Ratio")) & "</font></TD>"
                        intRowLoop = intRowLoop + Val(dsAssort.Tables(3).Rows(intLoop2).Item("Ratio"))
                        intLoop2 = intLoop2 + 1
                    Next
                    strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(intRowLoop) & "</font></TD>"
                    strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD></TR>"
                    strtmpWord = strtmpWord & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>Qty</Font></TD>"
                End If

                intQty = 0
                For intLoop5 = 1 To dsAssort.Tables(0).Rows.Count
                    If Allow = True Then
                        ' Allow selects DtlQty; otherwise DtlOrderQty is used. Each cell consumes
                        ' one Tables(3) row.
                        strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(dsAssort.Tables(3).Rows(intLoop1).Item("DtlQty")) & "</font></TD>"
                        intQty = intQty + Val(dsAssort.Tables(3).Rows(intLoop1).Item("DtlQty"))
                        intLoop1 = intLoop1 + 1
                    Else
                        strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(dsAssort.Tables(3).Rows(intLoop1).Item("DtlOrderQty")) & "</font></TD>"
                        intQty = intQty + Val(dsAssort.Tables(3).Rows(intLoop1).Item("DtlOrderQty"))
                        intLoop1 = intLoop1 + 1
                    End If
                Next
                ' intLoop1 has already moved past the line, so intLoop1 - 1 is the line's last
                ' size row.
                If Allow = True Then strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(dsAssort.Tables(3).Rows(intLoop1 - 1).Item("HdrAllow")) & "</font></TD>"
                strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(intQty) & "</font></TD>"
                ' The unit is always read from the first row of Tables(3), whatever the line.
                strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black>" & dsAssort.Tables(3).Rows(0).Item("Unit") & "</Font></TD></TR>"
                ' Resyncs the ratio index to the next line's first row.
                intLoop2 = intLoop1
                ' After the last line the final block is closed here. lngTotQty is never reset and
                ' is added to only in this branch, so it totals the Tables(4) rows read for that
                ' last block.
                If intLoop4 = dsAssort.Tables(3).Rows.Count \ dsAssort.Tables(0).Rows.Count Then
                    strtmpWord = strtmpWord & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></font></TD>"
                    For intLoop5 = 0 To dsAssort.Tables(0).Rows.Count - 1
                        If Allow = True Then
                            strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(dsAssort.Tables(4).Rows(intloop3).Item("TotQty")) & "</B></Font></TD>"
                            lngTotQty = lngTotQty + Val(dsAssort.Tables(4).Rows(intloop3).Item("TotQty"))
                            intloop3 = intloop3 + 1
                        Else
                            strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(dsAssort.Tables(4).Rows(intloop3).Item("RowQty")) & "</B></Font></TD>"
                            lngTotQty = lngTotQty + Val(dsAssort.Tables(4).Rows(intloop3).Item("RowQty"))
                            intloop3 = intloop3 + 1
                        End If
                    Next
                    If Allow = True Then strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> &nbsp;</B></font></TD>"
                    strtmpWord = strtmpWord & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(lngTotQty) & "</B></font></TD>"
                    strtmpWord = strtmpWord & "<TD><Font Face=Verdana size=1 color=Black><B>Pieces</B></font></TD></TR>"
                    strtmpWord = strtmpWord & "</Table><P></P>"
                End If
            Next
            Return (strtmpWord)
        Catch ex As Exception
            ' Any other failure shows the full exception text and returns Nothing.
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try


    End Function
#End Region


    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clear is the form's own reset, which the FORMAT2 load path also calls.
    ''' </summary>
    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        Me.Clear()
    End Sub

    Private Sub FrmOrderSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Me.Tag is set by the opener and picks the mode. WOP shows a compact panel without
        ' details, and the other modes show the order sheet options with a trimmed format list.
        Select Case Me.Tag
            Case "WOP"
                Panel1.Size = New System.Drawing.Size(287, 181)
                Panel3.Location = New System.Drawing.Point(3, 137)
                lblHeading.Text = "Warning Order For Production"
                PnlDetails.Visible = False
                ChkStyleWise.Visible = False
            Case "FORMAT1"
                lblHeading.Text = "Order Sheet Report"
                PnlDetails.Visible = True
                ChkStyleWise.Visible = True
                GrpAssort.Visible = True
                ' ChkAmend follows the buyer-order option's state at load time only.
                ChkAmend.Enabled = RadBuyerOrder.Checked
                ' Drops the third format entry, which assumes the designer list has at least three
                ' items.
                CmbFormat.Items.RemoveAt(2)
                CmbFormat.SelectedIndex = 0
            Case "FORMAT2"
                lblHeading.Text = "Order Sheet Report"
                PnlDetails.Visible = True
                ChkStyleWise.Visible = True
                GrpAssort.Visible = True
                ChkAmend.Enabled = RadBuyerOrder.Checked
                ' The second RemoveAt(0) removes the item that shifted into index 0, so the two
                ' original first entries go and the original third becomes the default.
                CmbFormat.Items.RemoveAt(0)
                CmbFormat.Items.RemoveAt(0)
                CmbFormat.SelectedIndex = 0
                ' The number is converted to the string 27 on assignment.
                txtsize.Text = 27
                ComboBoxFormat.Visible = True


                txtTotalQty.Size = New System.Drawing.Size(105, 20)
                ComboBoxFormat.SelectedIndex = 0
                Clear()
            Case Else
                lblHeading.Text = "Order Sheet Report"
                PnlDetails.Visible = True
                ChkStyleWise.Visible = True
                GrpAssort.Visible = True
                ChkAmend.Enabled = RadBuyerOrder.Checked
                CmbFormat.SelectedIndex = 0
        End Select

    End Sub


    Private Sub CmdDos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDos.Click

    End Sub
End Class
