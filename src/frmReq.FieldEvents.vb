' Handles the field-level events of the requisition form and builds an HTML quantity grid from a
' DataSet. Text boxes turn pale green while they have focus and white again when they lose it.
' Link labels turn red on hover and dark navy on leave. The Tag of txtCompany and txtReqNo is read
' as a numeric key of the chosen record, and KeyUp clears it when the box is emptied. Company and
' amendment lookups open from Enter, F2 or a link click. The amendment lookup chooses between two
' costing searches based on the form's own Tag.
Partial Public Class frmReq
    Inherits System.Windows.Forms.Form

#Region "Form Code"

    ''' <summary>
    ''' Returns an HTML table with a header row ("Color", one cell per tblAssortSize row, then
    ''' "Total") and one row per colour. Each row's quantity cells and total come from the next N
    ''' tblSampleAssort rows, where N is the size count. This assumes those rows are grouped by
    ''' colour, with sizes in tblAssortSize order.
    ''' </summary>
    Private Function AlignGrid_Edit(ByVal Ds As DataSet) As String

        ' The function's return variable starts as Nothing, which VB string concatenation treats
        ' as an empty string, so the first append yields just the table tag.
        AlignGrid_Edit = AlignGrid_Edit + "<TABLE border=" & 1 & " cellspacing = " & 0 & " height =" & 5 & " width=" & 675 _
                        & " bordercolordark=white bordercolorlight=gray>"

        AlignGrid_Edit = AlignGrid_Edit + "<TR bordercolordark=White  bordercolorlight=Gray> <Font Face=" & _
                        "Verdana size=" & 1 & " Color=Black> <TD> " & "<Font Face=" & "Verdana size=" & 1 & " color=Black> Color </FONT> </TD> "

        Dim J As Integer
        Dim c As Integer
        Dim K As Integer
        Dim l As Integer

        ' Writes one header cell per size, in table row order; the data cells below must follow
        ' the same order.
        For c = 0 To Ds.Tables("tblAssortSize").Rows.Count - 1
            AlignGrid_Edit = AlignGrid_Edit + "<TD Align=" & "Center" & "> " & "<Font Face=" & _
                             "Verdana size=" & 1 & " Color=" & "Black" & ">" & Trim(Ds.Tables("TblAssortSize").Rows(c).Item("Asize")) & _
                             "&nbsp;" & "</Font>" & "</TD>"
        Next c
        AlignGrid_Edit = AlignGrid_Edit + "<TD> " & "<Font Face=" & "Verdana size=" & 1 _
                        & " Color=Black>" & "Total" & "</Font>" & "</TD>" & "</TR>"

        ' J is a running index into tblSampleAssort that is never reset per colour, so each colour
        ' row continues where the previous one stopped.
        J = 0

        ' Sets the colour-row count to sample rows divided by size rows, rounded. For example, 12
        ' sample rows and 4 sizes give 3 colour rows of 4 cells each.
        For K = 1 To Math.Round(Ds.Tables("tblSampleAssort").Rows.Count / Ds.Tables("tblAssortSize").Rows.Count)

            ' Takes the colour label from the first row of the current block, before J is advanced
            ' by the quantity loop.
            AlignGrid_Edit = AlignGrid_Edit + "<TR bordercolordark=White  bordercolorlight=Gray>" _
                                            + "<TD> " & "<Font Face=" & "Verdana size=" & 1 & " Color=" & "Black" & ">" _
                            & Trim(Ds.Tables("TblSampleAssort").Rows(J).Item("Colour")) & _
                            "&nbsp;" & "</Font>" & "</TD>" & " "

            ' l accumulates this colour's quantities for the Total column.
            l = 0
            For c = 1 To Ds.Tables("tblAssortSize").Rows.Count
                AlignGrid_Edit = AlignGrid_Edit + "<TD Align=" & "Right> " & "<Font Face=" & "Verdana size=" & 1 & " Color=" & "Black" & ">" _
                                           & Val(Ds.Tables("tblSampleAssort").Rows(J).Item("OrdQTy")) & _
                                           "&nbsp;" & "</Font>" & "</TD>"
                ' Val parses only a leading number, so a quantity that does not start with digits
                ' adds 0 to the total.
                l = l + Val(Ds.Tables("tblSampleAssort").Rows(J).Item("OrdQty"))
                ' Advances once per size cell, so after a row J points at the first row of the
                ' next colour's block. For example, with 4 sizes the second colour starts at J =
                ' 4.
                J = J + 1
            Next c

            AlignGrid_Edit = AlignGrid_Edit + "<TD Align=" & "Right> " & "<Font Face=" & "Verdana size=" & 1 & " Color=" & "Black" & ">" _
                                        & Val(l) & _
                                        "&nbsp;" & "</Font>" & "</TD>" & "</TR>"
        Next K
        ' Closes the table and adds an empty paragraph that spaces it from any following content.
        AlignGrid_Edit = AlignGrid_Edit + " </Table><P></P>"
    End Function

    Private Function Retrieve_AssortDetails(ByVal Ds As DataSet) As String


    End Function


    Private Sub CmdClear_Click(ByVal sender As System.Object, _
                      ByVal e As System.EventArgs) Handles CmdClear.Click
        Init()
    End Sub

    ''' <summary>
    ''' Highlights the box while it has focus; the matching LostFocus handler restores white.
    ''' </summary>
    Private Sub txtReqNo_GotFocus(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles txtReqNo.GotFocus

        txtReqNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))

    End Sub

    ''' <summary>
    ''' Calls DisposeError when leaving the field, then clears the highlight.
    ''' </summary>
    Private Sub txtReqNo_LostFocus(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles txtReqNo.LostFocus
        DisposeError()
        txtReqNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))

    End Sub

    Private Sub txtBuyer_GotFocus(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) Handles txtBuyer.GotFocus

        txtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))

    End Sub

    Private Sub txtBuyer_LostFocus(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) Handles txtBuyer.LostFocus
        txtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))

    End Sub

    ''' <summary>
    ''' Hover feedback for the link; MouseLeave restores the dark navy RGB(0, 0, 64) link colour.
    ''' </summary>
    Private Sub LinkLabel2_MouseHover(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles LinkLabel2.MouseHover
        LinkLabel2.LinkColor = Color.Red
    End Sub

    Private Sub LinkLabel2_MouseLeave(ByVal sender As Object, _
                               ByVal e As System.EventArgs) Handles LinkLabel2.MouseLeave
        LinkLabel2.LinkColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 64))
    End Sub

    Private Sub LinkReq_MouseHover(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles LinkReq.MouseHover
        LinkReq.LinkColor = Color.Red
    End Sub

    Private Sub LinkReq_MouseLeave(ByVal sender As Object, _
                               ByVal e As System.EventArgs) Handles LinkReq.MouseLeave
        LinkReq.LinkColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 64))
    End Sub


    Private Sub lblCaption_Click(ByVal sender As System.Object, _
                       ByVal e As System.EventArgs) Handles lblCaption.Click

    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown

        ' Enter and F2 both open the company lookup. `Or` evaluates both tests, which is harmless
        ' here.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CompanyHelp()
        End If


    End Sub

    ''' <summary>
    ''' The link acts as a toggle. If a company key is stored (Tag "5" gives Val 5), the selection
    ''' is cleared. An empty Tag gives Val 0 and opens the lookup instead.
    ''' </summary>
    Private Sub Company_Click(ByVal sender As System.Object, _
                           ByVal e As System.EventArgs) Handles Company.Click
        If Val(txtCompany.Tag) <> 0 Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        Else
            CompanyHelp()
        End If

    End Sub

    Private Sub txtCompany_GotFocus(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) Handles txtCompany.GotFocus

        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))

    End Sub

    Private Sub txtCompany_LostFocus(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        DisposeError()
        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp

        ' Clearing the text also drops the stored key, so an empty box never keeps a stale company
        ' id.
        If Len(txtCompany.Text) = 0 Then txtCompany.Tag = ""

    End Sub

    ''' <summary>
    ''' Opens a costing amendment search and, on success, fills the cost number, date, amendment,
    ''' style and order fields. It exits when txtReqNo is empty. If the form's Tag is neither "COST"
    ''' nor "Factorycost", nothing is searched.
    ''' </summary>
    Private Function AmendmentHelp()
        Dim clsSearch As clsGblSearch
        Dim strSearch As String
        Dim objCostType As clsGblSearch.Costtype

        ' Length is converted to a string and compared with 0, so this exits only when the box
        ' holds no characters at all.
        If Trim(txtReqNo.Text.Length) = 0 Then
            Exit Function
        End If

        clsSearch = New clsGblSearch

        objCostType = New clsGblSearch.Costtype

        If Me.Tag = "COST" Then

            ' strSearch starts as Nothing, so a stored key of 42 yields " And CostNo = 42" as an
            ' extra filter. With no key, no filter is added.
            If Val(txtReqNo.Tag) <> 0 Then strSearch = strSearch & " And CostNo = " & Val(txtReqNo.Tag)

            objCostType = clsSearch.preCostingAmendHelp(Trim(TxtAmend.Text), strSearch, False)

            If objCostType.Ret = True Then

                ' Stores the returned cost number in the Tag, so a later lookup is filtered to
                ' that costing.
                txtReqNo.Tag = objCostType.CostNo
                txtSampDt.Text = objCostType.CostDt

                TxtAmend.Text = objCostType.AmendNo
                txtStyle.Text = objCostType.Style
                txtOrderNo.Text = objCostType.OrderNo

            End If

            clsSearch = Nothing

            objCostType = Nothing

        ElseIf Me.Tag = "Factorycost" Then

            ' Same filtering and field fill as the COST branch, but uses the factory costing
            ' amendment search.
            If Val(txtReqNo.Tag) <> 0 Then strSearch = strSearch & " And CostNo = " & Val(txtReqNo.Tag)

            objCostType = clsSearch.FactryCostingAmendHelp(Trim(TxtAmend.Text), strSearch, False)

            If objCostType.Ret = True Then

                txtReqNo.Tag = objCostType.CostNo
                txtSampDt.Text = objCostType.CostDt

                TxtAmend.Text = objCostType.AmendNo
                txtStyle.Text = objCostType.Style
                txtOrderNo.Text = objCostType.OrderNo


            End If

            clsSearch = Nothing

            objCostType = Nothing


        End If

    End Function
    Private Sub LlblAmend_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LlblAmend.LinkClicked
        AmendmentHelp()
    End Sub
    ''' <summary>
    ''' Enter or F2 opens the lookup only while the amendment box is empty; with text present the
    ''' key does nothing here.
    ''' </summary>
    Private Sub TxtAmend_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAmend.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Trim(TxtAmend.Text.Length) = 0 Then AmendmentHelp()
        End If
    End Sub


    Private Sub txtReqNo_KeyUp(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReqNo.KeyUp

        ' Keeps Tag consistent with Text: emptying the box removes the stored cost number used by
        ' AmendmentHelp's filter.
        If Len(txtReqNo.Text) = 0 Then txtReqNo.Tag = ""

    End Sub

#End Region

End Class
