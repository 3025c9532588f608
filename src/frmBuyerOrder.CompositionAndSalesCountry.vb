' Fills the sample-type and division lists from queries sent through the woven service, and runs
' lookup dialogs that put a picked composition or sales country into a text box. Each lookup keeps
' the picked text in the box and its numeric id in the box's Tag, and a positive Tag marks that a
' value is already chosen. Clearing the box's text on key release resets the Tag. Label clicks
' reuse the key handlers by passing them a built F2 key event. The sales-country lookup needs a
' buyer id in txtBuyer.Tag and narrows its search to that buyer, while HistorySave fills shared
' history fields before calling SaveHistory.
Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form

    'Variable Declararation '

#Region "Image"
    Private Sub LoadSample()
        Dim Data As DataSet
        Dim Query As String
        Dim mObj As New WovenServ.WovenService
        Dim IRow As Integer

        Data = New DataSet
        Try
            Query = " Select SampleType from tblSampleTypeMst Order by SampleType"
            ' The service returns XML, which GetDataSet turns back into a DataSet, and only its
            ' first table is read.
            Data = GetDataSet(mObj.ExecuteQuery(Trim(Query)).OuterXml)

            Try
                ' Clearing first makes a repeat call replace the list instead of appending to it;
                ' if reading a row fails, the loop stops and the items already added stay in the
                ' list.
                cboSampType.Items.Clear()
                For IRow = 0 To Data.Tables(0).Rows.Count - 1
                    cboSampType.Items.Add(Data.Tables(0).Rows(IRow).Item("SampleType"))
                Next
            Catch ex As Exception
            End Try
        Catch exOuter As Exception
        End Try
    End Sub

    Public Function DeleteImage(ByVal lngImageId As Long)
        Dim SqlStr As String
        Dim rs As Object = New DataSet
        Try
            ' The id is placed straight into the SQL text, and any error from the delete is passed
            ' on to the caller.
            SqlStr = "Delete From tblImageMst where ImageId=" & Val(lngImageId)
            rs = ExecuateQuery(SqlStr)
        Catch ex As Exception
            Throw
        End Try
    End Function
#End Region

    Private Sub HistorySave(ByVal reason As String)
        ' SaveHistory takes its input from these shared History_ fields, so each one is set here
        ' before the call at the end.
        History_Form_Id = 32 'Buyer Order
        ' For IPO number A12 and style S1 the text becomes "Ipono: A12 Style : S1".
        History_Transaction_Comments = "Ipono: " & Trim(txtIPONo.Text) & " Style : " & Trim(txtstyle.Text)
        History_Transaction_Type = OpType
        ' The Tag holds whatever was typed after clicking LabelTrackChanges, and only its first
        ' 200 characters are kept; shorter text passes through whole.
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        History_Reason = reason
        Call SaveHistory()
    End Sub

    Private Sub Composition_Help()
        Dim ClsGblSearchObj As New clsGblSearch
        Dim Data As New clsGblSearch.ContentType
        With Data
            ' The current box text is handed to the lookup as its starting search.
            Data = ClsGblSearchObj.ContentMaster(Trim(TextBoxComposition.Text), True, "F", True)
            If .Ret = True Then
                TextBoxComposition.Text = Trim(.Content)
                TextBoxComposition.Tag = Val(.ContentId)
                ' After a pick, focus moves on to txtUser1 so entry can continue.
                txtUser1.Focus()
            End If
        End With
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", "")
    End Sub

    Private Sub LabelComposition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelComposition.Click
        Dim KE As New KeyEventArgs(Keys.F2)
        ' Sending a built F2 event makes a click take exactly the key path, including the skip
        ' when a composition is already chosen.
        Call TextBoxComposition_KeyDown(sender, KE)
    End Sub
    Private Sub TextBoxComposition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxComposition.KeyDown
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.F2) Then
            ' A Tag above zero means a composition id is stored, so the dialog stays closed until
            ' the text is cleared and KeyUp empties the Tag, which Val reads as 0.
            If Val(TextBoxComposition.Tag) > 0 Then
                Exit Sub
            End If
            Call Composition_Help()
        End If
    End Sub
    Private Sub TextBoxComposition_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxComposition.KeyUp
        ' Trim makes a box holding only spaces count as empty.
        If Trim(TextBoxComposition.Text) = "" Then
            TextBoxComposition.Tag = ""
        End If
    End Sub
    Private Sub LoadDivision()
        Dim Data As DataSet
        Dim Query As String
        Dim mobj As New WovenServ.WovenService
        Data = New DataSet
        Try
            ' The union adds a placeholder row with DivId 0 and Type 0; ordering by Type first
            ' keeps it on top, and the real divisions (Type 1) follow by name, so divisions B and
            ' A list as "-- Select --", A, B.
            Query = " Select 0 as DivId,'-- Select --' as Division, 0 as Type " & _
                    " Union select DivId,Division, 1 as Type from tbldivmst Order by Type,Division "
            Data = GetDataSet(mobj.ExecuteQuery(Trim(Query)).OuterXml)
            ' On any of these early returns the combo box is left without a data source.
            If (Data Is Nothing) Then
                Exit Sub
            ElseIf (Data.Tables.Count = 0) Then
                Exit Sub
            ElseIf (Data.Tables(0).Rows.Count = 0) Then
                Exit Sub
            End If
            Try
                ComboBoxDivision.DataSource = Data.Tables(0)
                ComboBoxDivision.DisplayMember = "Division"
                ' SelectedValue then gives the DivId, where 0 is the placeholder row.
                ComboBoxDivision.ValueMember = "DivId"
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        Catch exOuter As Exception
            MsgBox(exOuter.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub txtSalesCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesCountry.KeyDown
        ' This check runs for every key, not just Return or F2, so any key pressed without a buyer
        ' shows the message.
        If Val(txtBuyer.Tag) = 0 Then
            MsgBox("Please Select the Buyer", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If (e.KeyCode = Keys.Return) Or _
            (e.KeyCode = Keys.F2) Then
            Call SCountryHelp()
        End If
    End Sub
    Private Sub SCountryHelp()
        Dim ClsGblSearchObj As New clsGblSearch
        Dim Data As New clsGblSearch.CountryType
        Dim Str As String
        With Data
            ' For buyer 15 the filter becomes " And C.CountryId=AC.CountryId And BuyerId=15",
            ' matching country rows to that buyer's rows by CountryId.
            If Val(txtBuyer.Tag) <> 0 Then
                Str = " And C.CountryId=AC.CountryId"
                Str += " And BuyerId=" & Val(txtBuyer.Tag)
            End If
            Data = ClsGblSearchObj.SalesCountryMaster(Str, "Country", "", 0L)
            If .Ret = True Then

                txtSalesCountry.Text = Trim(.Country)
                ' As with composition, the Tag keeps the id while the box shows the name.
                txtSalesCountry.Tag = Val(.CountryId)

            End If
        End With


    End Sub
    Private Sub txtSalesCountry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesCountry.KeyUp
        ' Len does not trim, so a box holding only spaces keeps its Tag.
        If Len(txtSalesCountry.Text) = 0 Then
            txtSalesCountry.Tag = ""
        End If
    End Sub

    Private Sub lblsalesCountry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblsalesCountry.Click
        Dim KE As New KeyEventArgs(Keys.F2)
        ' Routing the click through KeyDown applies the buyer check to clicks as well.
        Call txtSalesCountry_KeyDown(sender, KE)
    End Sub

    ''' <summary>
    ''' With an empty body, the panel is drawn by its default painting only.
    ''' </summary>
    Private Sub PanCountry_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanCountry.Paint

    End Sub

    Private Sub grdInst_Advance(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles grdInst.Advance

    End Sub

    Private Sub PanInst_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanInst.Paint
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked

    End Sub

    Private Sub lblLnkBet_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLnkBet.LinkClicked
    End Sub

    Private Sub txtUser1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUser1.TextChanged
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so text changes in txtEnqNo reach txtEnqNo_TextChanged_1
    ''' instead.
    ''' </summary>
    Private Sub txtEnqNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

    Private Sub lblTotalQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTotalQty.Click

    End Sub

    Private Sub TxtGarment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtGarment.TextChanged

    End Sub

    Private Sub LabelDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDivision.Click

    End Sub

    Private Sub txtstyle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtstyle.TextChanged

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    Private Sub txtRepeatIPONO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRepeatIPONO.TextChanged

    End Sub

    Private Sub lblEnqNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEnqNo.Click

    End Sub

    Private Sub txtCostNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCostNo.TextChanged

    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

    End Sub

    Private Sub txtCostRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCostRate.TextChanged

    End Sub

    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click

    End Sub

    ''' <summary>
    ''' This is the handler wired to txtEnqNo text changes; it does nothing.
    ''' </summary>
    Private Sub txtEnqNo_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnqNo.TextChanged

    End Sub

    Private Sub txtBuyer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuyer.TextChanged

    End Sub

    Private Sub TextBoxComposition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxComposition.TextChanged
    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click

    End Sub
End Class
