' Renders the work-order assortment as an HTML table and handles the form's option checkboxes,
' closing, print history and buyer-group lookup. Assort walks the Size, Qty, Allow, Header and
' Total tables of one DataSet with shared running row indexes and returns the markup as a string.
' The ShowCons and ShowConsEst fields mirror their checkboxes and are written to application
' settings with the assortment checkboxes when the form closes. Buyer-group help can be opened
' from the text box with Enter or F2, or from the label. Its result puts the name in the text box
' and the id in its Tag.
Partial Public Class frmWO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Qty and Allow must hold one row per size for each colour, colour-major and in the same size
    ''' order as the Size table; Total must hold one row per size in that order. A Size table with
    ''' no rows makes the integer division below throw DivideByZeroException.
    ''' </summary>
    Private Function Assort(ByVal DS As DataSet) As String
        Dim IntRC As Integer, DrCol As Integer, T As Integer, I As Integer, Q As Integer, G As Integer
        Dim Row As Integer, Rw As Integer
        Dim strHtml As String
        Dim GT As Long

        strHtml = strHtml & "<TABLE border=1 cellspacing = 0  cellPadding=0  width=675 bordercolordark=white bordercolorlight=gray>"
        strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Color </FONT> </TD> "

        For DrCol = 0 To DS.Tables("Size").Rows.Count - 1
            strHtml = strHtml & "<TD Align=Center><Font Face=Verdana size=1 color=Black>" & Trim(DS.Tables("Size").Rows(DrCol).Item("Asize")) & "</Font></TD>"
        Next

        strHtml = strHtml & "<TD><Font Face=Verdana size=1 color=Black>Qty</font></TD>"
        strHtml = strHtml & "<TD><Font Face=Verdana size=1 color=Black>Unit</font></TD></TR>"
        Row = 0
        Rw = 0
        ' The number of colours is the Qty row count divided by the size count, so 6 Qty rows and
        ' 3 sizes give 2 colours. Leftover rows from an uneven count are not shown.
        For IntRC = 1 To (DS.Tables("Qty").Rows.Count \ DS.Tables("Size").Rows.Count)
            strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & Trim(DS.Tables("Qty").Rows(Row).Item("Color")) & "</font></TD> "
            ' For a ratio assortment, the ratio cells and their total go on the colour's own row,
            ' and a new row headed Qty is opened for the quantities.
            If DS.Tables("Qty").Rows(Row).Item("AssortType") = "R" Then
                G = 0
                For DrCol = 1 To DS.Tables("Size").Rows.Count
                    strHtml = strHtml & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(DS.Tables("Qty").Rows(Rw).Item("Ratio")) & "</font></TD>"
                    G = G + Val(DS.Tables("Qty").Rows(Rw).Item("Ratio"))
                    ' Rw advances through the same Qty rows that Row will cover next, so ratios
                    ' and quantities line up per size.
                    Rw = Rw + 1
                Next
                strHtml = strHtml & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(G) & "</font></TD>"
                strHtml = strHtml & "<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD></TR>"
                strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>Qty</Font></TD>"
            End If
            G = 0
            For DrCol = 1 To DS.Tables("Size").Rows.Count
                strHtml = strHtml & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(DS.Tables("Qty").Rows(Row).Item("WOQty")) & "</font></TD>"
                G = G + Val(DS.Tables("Qty").Rows(Row).Item("WOQty"))
                ' After the first colour with 3 sizes, Row is 3 and points at the next colour's
                ' first size row.
                Row = Row + 1
            Next
            strHtml = strHtml & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(G) & "</font></TD>"
            strHtml = strHtml & "<TD><Font Face=Verdana size=1 color=Black>" & DS.Tables("Header").Rows(0).Item("Unit") & "</Font></TD></TR>"
            ' This brings Rw up to Row, so the next colour's ratios start at its own first row
            ' even if this colour had no ratio block.
            Rw = Row
            ' The allowance row is labelled from the Allow row at T, the first size row of the
            ' current colour.
            strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>" & Trim(DS.Tables("Allow").Rows(T).Item("Allow")) & " % </font></TD> "
            G = 0
            If DS.Tables("Allow").Rows(T).Item("AssortType") = "R" Then
                Q = 0
                For DrCol = 1 To DS.Tables("Size").Rows.Count
                    strHtml = strHtml & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(DS.Tables("Allow").Rows(I).Item("Ratio")) & "</font></TD>"
                    Q = Q + Val(DS.Tables("Allow").Rows(I).Item("Ratio"))
                    I = I + 1
                Next
                strHtml = strHtml & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(Q) & "</font></TD>"
                strHtml = strHtml & "<TD><Font Face=Verdana size=1 color=Black>" & Trim("") & "&nbsp;</Font></TD></TR>"
                strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black>Qty</Font></TD>"
            End If
            For DrCol = 1 To DS.Tables("Size").Rows.Count
                ' Each cell shows only the extra pieces the allowance adds: an Allow WOQty of 105
                ' against a Qty WOQty of 100 shows 5. Both tables are read at T, so their row
                ' order must match.
                strHtml = strHtml & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(DS.Tables("Allow").Rows(T).Item("WOQty") - DS.Tables("Qty").Rows(T).Item("WOQty")) & "</Font></TD>"
                G = G + Val(DS.Tables("Allow").Rows(T).Item("WOQty") - DS.Tables("Qty").Rows(T).Item("WOQty"))
                T = T + 1
            Next
            strHtml = strHtml & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(G) & "</font></TD>"
            strHtml = strHtml & "<TD><Font Face=Verdana size=1 color=Black>" & DS.Tables("Header").Rows(0).Item("Unit") & "</Font></TD></TR>"
            I = T
        Next
        strHtml = strHtml & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font Face=Verdana size=1 color=Black><B>Grand Total</B></font></TD>"
        ' Grand-total cells come from the Total table's AllowQty and are not the sum of the rows
        ' above. GT is a Long so the grand total can exceed the Integer range used for G.
        For DrCol = 0 To DS.Tables("Size").Rows.Count - 1
            strHtml = strHtml & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B>" & Val(DS.Tables("Total").Rows(DrCol).Item("AllowQty")) & "</B></Font></TD>"
            GT = GT + Val(DS.Tables("Total").Rows(DrCol).Item("AllowQty"))
        Next
        strHtml = strHtml & "<TD Align=Right><Font Face=Verdana size=1 color=Black><B> " & Val(GT) & "</B></font></TD>"
        strHtml = strHtml & "<TD><Font Face=Verdana size=1 color=Black><B>Pieces</B></font></TD></TR>"
        strHtml = strHtml & " </Table><P></P>"
        Return strHtml

    End Function
    Private Sub chkbill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbill.CheckedChanged
        ' This only enables or disables the three options; their checked state is kept while
        ' billing is off.
        ChkShwCo.Enabled = chkbill.Checked
        chkFabric.Enabled = chkbill.Checked
        chkTrims.Enabled = chkbill.Checked
    End Sub
    Private Sub frmWO_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Settings are saved only when the form was opened with Tag "FBOM" or "WOHTML". The
        ' "EstCons" and "TrimBrek" values are saved only for "FBOM".
        If Me.Tag = "FBOM" Or Me.Tag = "WOHTML" Then
            Try
                SaveSetting(System.Windows.Forms.Application.ProductName, "BOM", "Allow", ShowCons.ToString)
                SaveSetting(System.Windows.Forms.Application.ProductName, "BOM", "AssortAcutal", ChkActual.Checked)
                SaveSetting(System.Windows.Forms.Application.ProductName, "BOM", "AssortAllow", ChkAllow.Checked)
                If Me.Tag = "FBOM" Then
                    SaveSetting(System.Windows.Forms.Application.ProductName, "BOM", "EstCons", ShowConsEst.ToString)
                    SaveSetting(System.Windows.Forms.Application.ProductName, "BOM", "TrimBrek", Val(txtTrimsBreak.Text))
                End If
            Catch eX As Exception

                MsgBox(eX.Message, MsgBoxStyle.Critical, Me.Text)

            End Try

        End If
    End Sub

    Private Sub ChkShwCo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShwCo.CheckedChanged
        ' ShowCons keeps the checkbox value for the Closing handler, which saves it under "Allow".
        ShowCons = ChkShwCo.Checked

    End Sub

    Private Sub ChkShwCoEst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShwCoEst.CheckedChanged
        ShowConsEst = ChkShwCoEst.Checked
    End Sub


    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    Private Sub HistorySave()
        ' All History_ values are assigned before SaveHistory is called. The track-changes text is
        ' trimmed and cut to 200 characters.
        History_Form_Id = 43
        History_Transaction_Comments = "FOS: " & Trim(txtReqNo.Text) & " , IPono : " & Trim(txtIpoNo.Text) & " Style : " & Trim(txtStyle.Text)
        History_Transaction_Type = "Print"
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' Whatever the box returns replaces the previous text, so cancelling clears it to an empty
        ' string.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

    Private Sub TextBoxBuyerGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyerGroup.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            BuyerGroupHelp()

        End If
    End Sub

    Private Sub TextBoxBuyerGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyerGroup.KeyUp
        If Trim(TextBoxBuyerGroup.Text) = "" Then
            ' Clearing the text also clears the buyer id in Tag, so no id is left behind with a
            ' blank name.
            TextBoxBuyerGroup.Tag = ""
        End If
    End Sub

    Private Sub LabelBuyerGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBuyerGroup.Click

        ' A synthetic F2 sends the label click down the same path as pressing F2 in the text box.
        Dim K As New KeyEventArgs(Keys.F2)
        Call TextBoxBuyerGroup_KeyDown(sender, K)


    End Sub
    Private Sub BuyerGroupHelp()
        Dim strBuyer As clsGblSearch.BuyerType
        Dim objSearch As New clsGblSearch
        strBuyer = objSearch.BuyerHelp(Trim(TextBoxBuyerGroup.Text), False, 0)
        ' When the search reports no selection, the text and Tag are left unchanged and focus
        ' stays where it is.
        If strBuyer.Ret = False Then
        Else
            TextBoxBuyerGroup.Text = strBuyer.Buyer
            ' Tag holds the chosen buyer's id, which the KeyUp handler resets when the text is
            ' emptied.
            TextBoxBuyerGroup.Tag = strBuyer.BuyerId
            txtBuyer.Focus()
        End If

    End Sub
End Class
