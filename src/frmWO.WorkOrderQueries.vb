' Lets the user pick an IPO and a company through lookup dialogs, then builds HTML fragments for a
' work-order document. Each text box shows a value in Text and keeps the chosen record's ID in
' Tag; Val(Tag) = 0 means nothing is chosen, and key-up handlers reset Tag to "" when a box is
' emptied. The IPO lookups narrow their search with SQL fragments built from whatever company and
' buyer IDs are already set. GetWODs fetches the work-order dataset from the web service. The
' GetWO* builders each take that dataset and return one HTML table, also reading the form's boxes
' and check boxes as they stand.
Imports System.Text
Imports System.Xml


Partial Public Class frmWO
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' Opens the IPO lookup only while no order is chosen, then copies the picked IPO's order,
    ''' garment, style, buyer and company into the form, names in Text and IDs in Tag.
    ''' </summary>
    Private Sub IpoHelp()
        ' A nonzero order Tag means an IPO was already picked, so the lookup is skipped; the Tag
        ' must be cleared before a new pick is possible.
        If Val(txtOrderNo.Tag) <> 0 Then Exit Sub
        Dim tipo As New clsGblSearch
        Dim stradd As String
        Dim retipo As New clsGblSearch.IPONO
        ' stradd starts as Nothing, and & treats Nothing as an empty string, so each filter is
        ' appended only when its ID is set. For example, company 5 and buyer 0 give " And
        ' CompanyID=5 And BuyerID in " followed by the user's buyer list.
        If Val(txtCompany.Tag) <> 0 Then stradd = " And CompanyID=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) <> 0 Then

            stradd = stradd & " And BuyerID=" & Val(txtBuyer.Tag)
        Else
            ' With no buyer chosen, the search is limited to the buyer IDs held for the logged-in
            ' user, so that text must be a valid SQL list.
            stradd = stradd & " And BuyerID in  " & gblUserDet.strBuyerIds

        End If
        ' Keeps only IPOs whose WdQty is not zero.
        stradd = stradd & " And WdQty <> 0 "
        ' Passes the trimmed box text as the search start together with the extra SQL filter; the
        ' three True flags and the trailing 1 are handed on unchanged.
        retipo = tipo.IPOHelp(Trim(txtIpoNo.Text), stradd, True, True, True, 1)
        If retipo.Ret Then

            ' Val turns the returned IPO number into a number before it is shown, so a value with
            ' leading zeros or trailing text appears as its numeric part.
            txtIpoNo.Text = Val(retipo.Ipono)
            txtOrderNo.Text = Trim(retipo.OrderNo)
            txtOrderNo.Tag = Val(retipo.Orderid)
            txtGarDesc.Text = Trim(retipo.Garment)
            txtGarDesc.Tag = Val(retipo.GarmentId)
            txtStyle.Text = Trim(retipo.Style)
            txtBuyer.Text = Trim(retipo.Buyer)
            txtBuyer.Tag = Val(retipo.BuyerID)
            txtCompany.Text = Trim(retipo.Company)
            txtCompany.Tag = Val(retipo.CompanyID)

        End If

    End Sub
    ''' <summary>
    ''' Same flow as IpoHelp, but through the assorted-IPO lookup: the order box is filled from the
    ''' season fields, and the search runs even when an order is already chosen.
    ''' </summary>
    Private Sub IPOList()
        Dim obj As New clsGblSearch
        Dim res As clsGblSearch.IPOsOnly
        Dim stradd As String
        ' The company filter is qualified with C., so the query behind this lookup must expose the
        ' company table under that alias.
        If Val(txtCompany.Tag) <> 0 Then stradd = " And C.CompanyID=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) <> 0 Then stradd = stradd & " And BuyerID=" & Val(txtBuyer.Tag)
        ' Restricts the list to assorted IPOs with a positive WDQty.
        stradd = stradd & " And Assorted = 'Y'"
        stradd = stradd & " And WDQty > 0 "

        res = obj.IPONOHelpOnly(Trim(txtIpoNo.Text), stradd, True, True, True, 0L)
        If res.Ret = False Then Exit Sub
        txtIpoNo.Text = Val(res.IPONO)
        ' Here the order box receives the season name, and its Tag receives the season ID.
        txtOrderNo.Text = Trim(res.Season)
        txtOrderNo.Tag = Val(res.SeasonID)
        txtGarDesc.Text = Trim(res.Garment)
        txtGarDesc.Tag = Val(res.GarmentID)
        txtStyle.Text = Trim(res.StyleNo)
        txtBuyer.Text = Trim(res.Buyer)
        txtBuyer.Tag = Val(res.BuyerId)
        txtCompany.Text = Trim(res.Company)
        ' The company Tag keeps the trimmed ID text rather than a number; later checks still read
        ' it through Val.
        txtCompany.Tag = Trim(res.CompanyID)
        obj = Nothing
        res = Nothing
    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        IpoHelp()
    End Sub

    Private Sub txtIpoNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpoNo.TextChanged

    End Sub

    Private Sub txtIpoNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyUp
        ' An empty IPO box drops its stored ID.
        If Len(Trim(txtIpoNo.Text)) = 0 Then txtIpoNo.Tag = ""
    End Sub
    ''' <summary>
    ''' Shows the company lookup seeded with the typed text; on a pick it stores the name and ID,
    ''' then moves on to the buyer box.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim tco As New clsGblSearch
        Dim retCo As New clsGblSearch.CompanyType
        retCo = tco.CompanyHelp(Trim(txtCompany.Text))
        If retCo.Ret = True Then

            txtCompany.Text = Trim(retCo.Company)
            txtCompany.Tag = Val(retCo.CompanyId)
            ' Focus moves only when the buyer box is editable, so a locked buyer is never entered.
            If txtBuyer.ReadOnly = False Then txtBuyer.Focus()
        End If
    End Sub
    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        ' F2 or Enter in the company box opens the lookup.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            CompanyHelp()
        End If
    End Sub
    Private Sub Company_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Company.Click
        ' The company link toggles: if a company is chosen, clicking clears it; otherwise it opens
        ' the lookup.
        If Val(txtCompany.Tag) <> 0 Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        Else
            CompanyHelp()
        End If
    End Sub


    Private Sub txtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        ' A pale tint marks the box that has focus; LostFocus puts the white background back.
        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        DisposeError()
        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Clearing the text also clears the ID, so Val(Tag) becomes 0 and the IPO filters stop
        ' using the company.
        If Len(txtCompany.Text) = 0 Then
            txtCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Calls the WorkOrderRequest procedure through the web service with the work-order number,
    ''' type "W" and a Y/N flag for showing cancelled lines. The XML it returns is converted into a
    ''' DataSet. On any error the cursor is reset, a message is shown and the function returns
    ''' Nothing, so callers must expect that.
    ''' </summary>
    Private Function GetWODs() As DataSet
        Dim objwoServ As New WovenServ.WovenService
        Dim PCmd, CmdType, ShowCanCmd As WovenServ.SqlParameter
        PCmd = New WovenServ.SqlParameter
        Dim cmds(2) As WovenServ.SqlParameter
        CmdType = New WovenServ.SqlParameter
        ShowCanCmd = New WovenServ.SqlParameter
        Dim xmlret As New XmlDocument
        Dim dswodet As New DataSet

        Try
            '@WONO As int
            '@status As String
            '@Type As String
            PCmd.DbType = WovenServ.DbType.Int64
            PCmd.ParameterName = "@WONO"
            ' Val gives 0 for an empty or non-numeric box, so the procedure is then asked for work
            ' order 0.
            PCmd.Value = Val(txtReqNo.Text)
            CmdType.DbType = WovenServ.DbType.String
            CmdType.ParameterName = "@Type"
            CmdType.Value = "W"
            ShowCanCmd.DbType = WovenServ.DbType.String
            ShowCanCmd.ParameterName = "@Status"
            ' The Show Cancelled check box decides whether @Status is "Y" or "N".
            If chkShowCancel.Checked = True Then
                ShowCanCmd.Value = "Y"

            Else
                ShowCanCmd.Value = "N"
            End If
            cmds = New WovenServ.SqlParameter() {PCmd, CmdType, ShowCanCmd}
            ' The service returns an XML node; its OuterXml is parsed into a fresh XmlDocument so
            ' that cnvtToDs can build the tables from it.
            Dim sxml As String = objwoServ.FillDatasetFromProcedure("WorkOrderRequest", cmds).OuterXml
            xmlret = New XmlDocument
            xmlret.LoadXml(sxml)
            dswodet = cnvtToDs(xmlret)


            Return dswodet

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try



    End Function

    ''' <summary>
    ''' Builds a one-row, two-cell HTML table with the company address on the left and the unit
    ''' address on the right. Each block is taken from row 0 of the Company and Unit tables, with
    ''' one field per line separated by &lt;BR&gt;.
    ''' </summary>
    Private Function GetWOAddress(ByVal WODs As DataSet) As String
        Dim strCo As New StringBuilder
        Dim strUnit As New StringBuilder
        Dim strAdd As New StringBuilder
        Dim drow As DataRow
        ' The company block is built only when the dataset has tables; otherwise its cell holds
        ' just &nbsp;.
        If WODs.Tables.Count <> 0 Then
            drow = WODs.Tables("Company").Rows(0)
            strCo.Append("<B> " & Trim(drow("Company")) & "</B> <BR> ")
            strCo.Append(" " & Trim(drow("Addr1")) & "<BR> ")
            strCo.Append(" " & Trim(drow("City")) & "<BR>")
            strCo.Append(" " & Trim(drow("Country")) & "<BR>")
            strCo.Append(" " & Trim(drow("Pincode")) & "<BR>")
            strCo.Append(" Ph. No." & Trim(drow("Tel")) & "<BR>")
            drow = Nothing
        End If
        ' The unit block is read without a table check, so a Unit table with at least one row is
        ' expected.
        strUnit.Append(" " & Trim(WODs.Tables("Unit").Rows(0)("Unit")) & "<BR>")
        strUnit.Append(" " & Trim(WODs.Tables("Unit").Rows(0)("Addr1")) & "<BR>")
        strUnit.Append(" " & Trim(WODs.Tables("Unit").Rows(0)("City")) & "<BR>")
        strUnit.Append(" " & Trim(WODs.Tables("Unit").Rows(0)("Country")) & "<BR>")
        strUnit.Append(" " & Trim(WODs.Tables("Unit").Rows(0)("Pincode")) & "<BR>")
        strUnit.Append("Ph. No :  " & Trim(WODs.Tables("Unit").Rows(0)("Tel")) & "<BR>")


        strAdd.Append("<TABLE border=1 cellspacing = 0 cellPadding=0 width=675 bordercolordark=white bordercolorlight=gray>")
        strAdd.Append("<TR bordercolordark=#ffffff bordercolorlight=gray><TD> <Font Face=Verdana size=1 color=Black>" & Trim(strCo.ToString) & "&nbsp;</FONT></TD> ")
        strAdd.Append("<TD> <Font Face=Verdana size=1 color=Black>" & Trim(strUnit.ToString) & "&nbsp;</FONT></TD> ")


        strAdd.Append(" </Table><P></P>")
        Return strAdd.ToString

    End Function
    ''' <summary>
    ''' Builds a four-row, four-column HTML table of label/value pairs. Some values come from the
    ''' form boxes and others from row 0 of the Header table. The issued date is always the current
    ''' date.
    ''' </summary>
    Private Function GetWOHeader(ByVal WODs As DataSet) As String
        Dim strWOHead As New StringBuilder
        Dim drow As DataRow = WODs.Tables("Header").Rows(0)

        strWOHead.Append("<TABLE border=1 cellspacing = 0 cellPadding=0 width=675 bordercolordark=white bordercolorlight=gray>")
        strWOHead.Append("<TR bordercolordark=#ffffff bordercolorlight=gray> <TD> <Font Face=Verdana size=1 color=Black>WO No </FONT> </TD> ")
        strWOHead.Append(" <TD> <Font Face=Verdana size=1> " & Val(txtReqNo.Text) & "&nbsp; </FONT> </TD> ")
        strWOHead.Append("<TD> <Font Face=Verdana size=1 Color=Black> WO Date </FONT> </TD>")
        ' CDate throws when the date box does not hold a valid date, and there is no Try here to
        ' catch it.
        strWOHead.Append(" <TD> <Font Face=Verdana size=1> " & CDate(txtSampDt.Text) & "&nbsp;</FONT> </TD> </TR>")

        strWOHead.Append("<TR bordercolordark=#ffffff bordercolorlight=gray> <TD> <Font Face=Verdana size=1 color=Black>Issued Date  </FONT> </TD> ")
        strWOHead.Append(" <TD> <Font Face=Verdana size=1> " & Today & "&nbsp; </FONT> </TD> ")
        strWOHead.Append("<TD> <Font Face=Verdana size=1 Color=Black>Garment </FONT> </TD>")
        strWOHead.Append(" <TD> <Font Face=Verdana size=1> " & Trim(txtGarDesc.Text) & "&nbsp;</FONT> </TD> </TR>")

        ' The Buyer check box chooses whether the buyer's name or its ShCode is printed.
        If ChkBuyer.Checked = True Then
            strWOHead.Append("<TR bordercolordark=#ffffff bordercolorlight=gray> <TD> <Font Face=Verdana size=1 color=Black>Buyer </FONT> </TD> ")
            strWOHead.Append(" <TD> <Font Face=Verdana size=1> " & Trim(drow("Buyer")) & "&nbsp; </FONT> </TD> ")
        Else
            strWOHead.Append("<TR bordercolordark=#ffffff bordercolorlight=gray> <TD> <Font Face=Verdana size=1 color=Black>Buyer ShCode </FONT> </TD> ")
            strWOHead.Append(" <TD> <Font Face=Verdana size=1> " & Trim(drow("ShCode")) & "&nbsp; </FONT> </TD> ")

        End If
        strWOHead.Append("<TD> <Font Face=Verdana size=1 Color=Black>Ipo. No. </FONT> </TD>")
        strWOHead.Append(" <TD> <Font Face=Verdana size=1> " & Trim(drow("IpoNo")) & "&nbsp;</FONT> </TD> </TR>")

        strWOHead.Append("<TR bordercolordark=#ffffff bordercolorlight=gray> <TD> <Font Face=Verdana size=1 color=Black>OrderNo</FONT> </TD> ")
        strWOHead.Append(" <TD> <Font Face=Verdana size=1> " & Trim(drow("OrderNo")) & "&nbsp; </FONT> </TD> ")
        strWOHead.Append("<TD> <Font Face=Verdana size=1 Color=Black>Style/ArtNo </FONT> </TD>")
        ' Style and ArtNo are printed together as "style/art".
        strWOHead.Append(" <TD> <Font Face=Verdana size=1> " & Trim(drow("Style")) & "/" & Trim(drow("ArtNo")) & "&nbsp;</FONT> </TD> </TR>")


        strWOHead.Append("<TR bordercolordark=#ffffff bordercolorlight=gray> <TD> <Font Face=Verdana size=1 color=Black>Country</FONT> </TD> ")
        strWOHead.Append(" <TD> <Font Face=Verdana size=1> " & Trim(drow("Country")) & "&nbsp; </FONT> </TD> ")
        strWOHead.Append("<TD> <Font Face=Verdana size=1 Color=Black>Delviery Dt. </FONT> </TD>")
        strWOHead.Append(" <TD> <Font Face=Verdana size=1> " & CDate(drow("DelDt")) & "&nbsp;</FONT> </TD> </TR>")


        strWOHead.Append(" </Table><P></P>")

        drow = Nothing

        Return strWOHead.ToString


    End Function

    ''' <summary>
    ''' Builds the size assortment grid. It has one column per Size row, a line per colour, and a
    ''' grand total line. Qty rows are read in colour blocks of Size.Rows.Count rows each, so Qty
    ''' must be ordered colour by colour, with sizes in the same order as the Size table. Any error
    ''' makes the function return a single space.
    ''' </summary>
    Private Function GetWOAssortDet(ByVal WODs As DataSet) As String
        Dim awstr As New StringBuilder
        Dim totQty As Long
        ' The box as the user left it decides whether the Rate heading and rate cells are written.
        Try
            awstr.Append("<TABLE width=675  border=1 cellSpacing=0 cellPadding=0  bordercolordark=white bordercolorlight=Gray style= BORDER-RIGHT: gray 1pt solid; TABLE-LAYOUT: auto; PADDING-RIGHT: 0pt; BORDER-TOP: gray 1pt solid; PADDING-LEFT: 0pt; PADDING-BOTTOM: 0pt; MARGIN: 0pt; BORDER-LEFT: gray 1pt solid; PADDING-TOP: 0pt; BORDER-BOTTOM: gray 1pt solid; BORDER-COLLAPSE: collapse >")
            awstr.Append("<TR bordercolordark=#ffffff bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Color </FONT> </TD> ")
            ' Header cells come from the Size table's Asize values, in table order; the Qty and
            ' Total rows must follow that same order.
            For intRow1 As Integer = 0 To WODs.Tables("Size").Rows.Count - 1
                awstr.Append("<TD Align=Center><Font Face=Verdana size=1 color=Black>" & Trim(WODs.Tables("Size").Rows(intRow1)("Asize")) & "</Font></TD>")

            Next
            awstr.Append("<TD align=center><Font Face=Verdana size=1 color=Black>Qty</font></TD>")
            If ChkRate.Checked = True Then awstr.Append("<TD align=center><Font Face=Verdana size=1 color=Black>Rate</font></TD>")
            awstr.Append("<TD><Font Face=Verdana size=1 color=Black>Unit</font></TD></TR>")
            Dim intRow2, intRow3, intSizerow, intcol, TQty As Integer
            intRow3 = 0 : intRow2 = 0 : intSizerow = 0
            ' The colour count is found by integer division: with 3 sizes and 6 Qty rows there are
            ' 2 colours, using rows 0–2 and 3–5. With 7 rows the seventh is ignored, and with no
            ' sizes the division throws, so the function returns " ".
            For intRow1 As Integer = 1 To WODs.Tables("Qty").Rows.Count \ WODs.Tables("Size").Rows.Count
                awstr.Append("<TR bordercolordark=#ffffff bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & Trim(WODs.Tables("Qty").Rows(intRow2)("Color")) & "</font></TD> ")
                ' intRow3 remembers the first row of the colour block, because the Rate is read
                ' from it after intRow2 has moved past the block.
                intRow3 = intRow2
                ' For ratio type "R" the block's first row decides that an extra ratio line is
                ' printed first. Its cells come from the same rows as the quantities, because
                ' intSizerow equals intRow2 at the start of each block.
                If WODs.Tables("Qty").Rows(intRow2)("AssortType") = "R" Then

                    TQty = 0
                    For intcol = 1 To WODs.Tables("Size").Rows.Count
                        ' Ratios 1, 2, 1 print as three cells, and their total, 4, goes in the Qty
                        ' column.
                        awstr.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(WODs.Tables("Qty").Rows(intSizerow)("Ratio")) & "</font></TD>")
                        TQty += Val(WODs.Tables("Qty").Rows(intSizerow)("Ratio"))
                        intSizerow += 1
                    Next

                    awstr.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(TQty) & "</font></TD>")
                    If ChkRate.Checked = True Then awstr.Append("<TD><Font Face=Verdana size=1 color=Black>&nbsp;</font></TD>")
                    awstr.Append("<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD></TR>")
                    ' After the ratio line, a new row labelled "Qty" opens, so the quantity cells
                    ' below land there instead of next to the colour name.
                    awstr.Append("<TR bordercolordark=#ffffff bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>Qty</Font></TD>")

                End If
                TQty = 0
                ' Writes one WOQty cell per size and sums them. For quantities 10, 20, 10 the
                ' total is 40. intRow2 ends on the next colour's first row.
                For intcol = 1 To WODs.Tables("Size").Rows.Count
                    awstr.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(WODs.Tables("Qty").Rows(intRow2)("WOQty")) & "</font></TD>")
                    TQty += Val(WODs.Tables("Qty").Rows(intRow2)("WOQty"))
                    intRow2 = intRow2 + 1
                Next
                awstr.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(TQty) & "</font></TD>")
                ' The Rate from the block's first row is formatted to two decimals, so 12.5 prints
                ' as 12.50.
                If ChkRate.Checked = True Then awstr.Append("<TD align=Right><Font Face=Verdana size=1 color=Black>" & Format(Val(WODs.Tables("Qty").Rows(intRow3)("Rate")), "#0.00") & "</font></TD>")
                awstr.Append("<TD><Font Face=Verdana size=1 color=Black>" & WODs.Tables("Header").Rows(0)("Unit") & "</Font></TD></TR>")

                ' Moves the ratio cursor to the next block's start, keeping it in step with
                ' intRow2.
                intSizerow = intRow2
            Next
            awstr.Append("<TR bordercolordark=#ffffff bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></font></TD>")
            ' The Total table is read by position, one row per size, so it needs at least as many
            ' rows as Size. Its RowQty values are summed to give the overall piece count.
            For intcol = 0 To WODs.Tables("Size").Rows.Count - 1
                awstr.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(WODs.Tables("Total").Rows(intcol)("RowQty")) & "</B></Font></TD>")
                totQty += Val(WODs.Tables("Total").Rows(intcol)("RowQty"))
            Next
            awstr.Append("<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(totQty) & "</B></font></TD>")
            If ChkRate.Checked = True Then awstr.Append("<TD><Font Face=Verdana size=1 color=Black><B>&nbsp;</B></font></TD>")
            awstr.Append("<TD><Font Face=Verdana size=1 color=Black><B>Pieces</B></font></TD></TR>")
            awstr.Append(" </Table><P></P>")

            Return awstr.ToString()
        Catch ex As Exception
            ' Any failure, such as a missing table or column, yields a single space instead of a
            ' partial table.
            Return " "
        End Try
    End Function
End Class
