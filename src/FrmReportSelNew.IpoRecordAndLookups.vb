' Part of a report-selection form: it holds an order-record structure and the handlers that fill
' text boxes from search dialogs and keep the selection controls consistent. Lookups run through
' clsGblSearch, and each text box shows a name in Text while keeping the matching numeric ID in
' Tag, so emptying a box also resets its Tag. Label clicks pass a synthetic F2 key press to the
' matching KeyDown handler, so clicking and pressing F2 share one path. Two checkboxes disable
' each other, and a combo choice controls the select-all box that ticks grid rows.
Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Groups one order's details, pairing display text such as Company or Season with its numeric
    ''' ID field; dates are kept as strings.
    ''' </summary>
    Public Structure IPONO
        Dim Ret As Boolean
        Dim Company As String
        Dim Buyer As String
        Dim Ipono As Integer
        Dim Orderid As Integer
        Dim OrderNo As String
        Dim Style As String
        Dim Article As String
        Dim Garment As String
        Dim GarmentId As Integer
        Dim Season As String
        Dim SeasonID As Integer
        Dim CompanyID As Integer
        Dim BuyerID As Integer
        Dim country As String
        Dim CountryID As Integer
        Dim OrderDt As String
        Dim WoQty As Double
        Dim FabSpec As String
        Dim TrimSpec As String
        Dim Qty As Double
        Dim GarmentType As String
        Dim IPODt As String
        Dim ShipDate As String
        Dim FacDelDate As String
    End Structure
    Private Sub CompanyHelp_Order()
        Dim Ds As New clsGblSearch
        Dim Retstruc As New clsGblSearch.CompanyType
        ' The search is seeded with the trimmed text already typed, and the result is applied only
        ' when Ret is True.
        Retstruc = Ds.CompanyHelp(Trim(TextBoxColorOld.Text))
        If Retstruc.Ret = True Then
            TextBoxColorOld.Text = Trim(Retstruc.Company)
            TextBoxColorOld.Tag = Val(Retstruc.CompanyId)
            ' Focus moves on only when the next box is enabled, since focusing a disabled control
            ' would not take effect.
            If TextBoxColorNew.Enabled = True Then TextBoxColorNew.Focus()

        End If
    End Sub
    Private Sub OrderIdHelp_New()
        Dim Parameter As String
        ' A nonzero Tag means an order is already resolved, so the lookup is skipped until the box
        ' is emptied, which resets the Tag to 0.
        If Val(TextBoxIponoNew.Tag) <> 0 Then Exit Sub
        Dim Ds As New clsGblSearch, strwhere As String
        Dim Retstruc As New clsGblSearch.IPONO
        strwhere = ""

        ' Each clause starts with " And" so it can be appended to the search's own condition; with
        ' company Tag 3 and buyer Tag 7 the filter becomes " And CompanyID=3 And BuyerID=7".
        If Val(TextBoxComanyNew.Tag) <> 0 Then strwhere = " And CompanyID=" & Val(TextBoxComanyNew.Tag)
        If Val(TextBoxBuyerNew.Tag) <> 0 Then strwhere = strwhere + " And BuyerID=" & Val(TextBoxBuyerNew.Tag)
        Retstruc = Ds.IPOHelp(Trim(TextBoxIponoNew.Text), strwhere, True, True, True, 1)
        If Retstruc.Ret = True Then
            TextBoxIponoNew.Text = Val(Retstruc.Ipono)
            ' Both the IPO box and the order-number box get the order ID as their Tag, so either
            ' one identifies the chosen order.
            TextBoxIponoNew.Tag = Val(Retstruc.Orderid)
            TextBoxComanyNew.Text = Trim(Retstruc.Company)
            TextBoxComanyNew.Tag = Trim(Retstruc.CompanyID)
            TextBoxBuyerNew.Text = Trim(Retstruc.Buyer)
            TextBoxBuyerNew.Tag = Val(Retstruc.BuyerID)
            TextBoxOrdernoNew.Text = Trim(Retstruc.OrderNo)
            TextBoxOrdernoNew.Tag = Val(Retstruc.Orderid)
            TextBoxStyleNew.Text = Trim(Retstruc.Style)
            TextBoxArtnoNew.Text = Trim(Retstruc.Article)
        End If


    End Sub
    Private Sub TextBoxIponoNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxIponoNew.KeyUp
        ' Clearing the IPO box drops the order ID and the fields taken from that order, but
        ' company and buyer stay, so they still narrow the next search.
        If Trim(TextBoxIponoNew.Text) = "" Then
            TextBoxIponoNew.Tag = 0
            TextBoxOrdernoNew.Text = ""
            TextBoxOrdernoNew.Tag = 0
            TextBoxStyleNew.Text = ""
            TextBoxArtnoNew.Text = ""


        End If
    End Sub
    Private Sub LabelOLdColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelOLdColor.Click
        ' A synthetic F2 key event lets a label click reuse the text box's lookup handler.
        Dim R As New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F2)
        TextBoxColorOld_KeyDown(sender, R)
    End Sub

    Private Sub ChkStyle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkStyle.CheckedChanged
        If ChkStyle.Checked = True Then
            ' Style-wise and IPO-wise are mutually exclusive: checking one disables the other.
            ChkIpoWise.Enabled = False
        Else
            ChkIpoWise.Enabled = True
        End If
    End Sub

    Private Sub ChkIpoWise_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkIpoWise.CheckedChanged
        If ChkIpoWise.Checked = True Then
            ChkStyle.Enabled = False
        Else
            ChkStyle.Enabled = True
        End If
    End Sub

    Private Sub LabelIPono_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelIPono.Click
        Dim R As New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F2)
        TextBoxIpoNo_KeyDown(sender, R)
    End Sub


    Private Sub TextBoxIpoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxIpoNo.KeyDown
        ' Either F2 or Enter opens the order search, seeded with the trimmed box text.
        If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Return Then
            OrderIdHelpStyle(True, Trim(TextBoxIpoNo.Text), 1)
        End If

    End Sub
    Private Sub LabelSeason_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSeason.Click
        Dim R As New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F2)
        TxtSeason_KeyDown(sender, R)
    End Sub
    Private Sub TextBoxIpoNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxIpoNo.KeyUp
        If Trim(TextBoxIpoNo.Text) = "" Then
            ' These boxes reset Tag to an empty string rather than 0, while code reading a Tag
            ' through Val treats either as no ID.
            TextBoxIpoNo.Tag = ""
        End If
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Tag = ""
        End If
    End Sub


    Private Sub txtBuyerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyerName.KeyUp
        If Trim(txtBuyerName.Text) = "" Then
            txtBuyerName.Tag = ""
        End If
    End Sub
    Private Sub TextBoxStyle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxStyle.KeyUp
        If Trim(TextBoxStyle.Text) = "" Then
            TextBoxStyle.Tag = ""
        End If
    End Sub
    Private Sub CheckBoxSelAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSelAll.CheckedChanged
        Dim I As Integer
        ' Grid rows are 1-based; only rows whose column 5 cell tag holds a nonzero value get their
        ' column 1 tick set to 1 or cleared to 0.
        For I = 1 To AxfpSpreadOrderReview.MaxRows
            AxfpSpreadOrderReview.Row = I
            AxfpSpreadOrderReview.Col = 5
            If Val(AxfpSpreadOrderReview.CellTag) <> 0 Then
                AxfpSpreadOrderReview.Col = 1
                If CheckBoxSelAll.Checked = True Then
                    AxfpSpreadOrderReview.Text = 1
                Else
                    AxfpSpreadOrderReview.Text = 0
                End If
            End If
        Next

    End Sub

    Private Sub ComboBoxClosed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxClosed.SelectedIndexChanged
        ' Select-all is usable only when the second combo entry, index 1, is chosen.
        If ComboBoxClosed.SelectedIndex = 1 Then
            CheckBoxSelAll.Enabled = True
        Else
            CheckBoxSelAll.Enabled = False
        End If
    End Sub

End Class
