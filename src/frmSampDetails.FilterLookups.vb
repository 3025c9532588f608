' Lookup handlers for the sample details form's filter boxes. Each box shows the chosen value in
' Text and keeps a key or a quoted list in Tag, both filled from clsGblSearch lookups. F2 or Enter
' in a box, or a click on its link label, opens the matching lookup; each link label builds an F2
' KeyEventArgs and calls the box's KeyDown handler, so both routes share one path. Company, buyer
' and season Tags are read by ProgramRefHelp to narrow its list, so choosing those first limits
' the program references offered. HistorySave writes a print record that includes the note held in
' LabelTrackChanges.Tag.
Partial Public Class frmSampDetails
    Inherits System.Windows.Forms.Form


    Public Sub ProgramRefHelp()
        Dim clsHlp As New clsGblSearch
        Dim strSql As String
        Dim arrData As clsGblSearch.GeneralDistinctHlpMulti

        arrData = New clsGblSearch.GeneralDistinctHlpMulti

        ' The base condition excludes empty purposes. Val of an empty or cleared Tag is 0, so each
        ' filter below is added only for a chosen key; for example, company 5 and season 3 give
        ' len(Purpose)>0 and CompId=5 and SeasonId=3.
        strSql = "len(Purpose)>0"
        If Val(txtCompany.Tag) > 0 Then strSql = strSql & " and CompId=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) > 0 Then strSql = strSql & " and BuyerId=" & Val(txtBuyer.Tag)
        If Val(txtSeason.Tag) > 0 Then strSql = strSql & " and SeasonId=" & Val(txtSeason.Tag)
        arrData = clsHlp.GeneralDistinctHelpMulti("Purpose", "ProgramRef", "tblSampleHdr", strSql, Trim(txtProgramRef.Text))

        ' On a selection, Text gets the values joined by commas and Tag gets each value wrapped in
        ' single quotes. For example, A and B give Text A,B and Tag 'A','B'. With a single value
        ' the loop runs zero times.
        If arrData.Ret Then
            txtProgramRef.Text = arrData.RetVal(0)
            txtProgramRef.Tag = "'" & arrData.RetVal(0) & "'"
            For i As Integer = 1 To UBound(arrData.RetVal)
                txtProgramRef.Text = txtProgramRef.Text & "," & arrData.RetVal(i)
                txtProgramRef.Tag = txtProgramRef.Tag & ",'" & arrData.RetVal(i) & "'"
            Next
            txtStyle.Focus()
        End If
        arrData = New clsGblSearch.GeneralDistinctHlpMulti
    End Sub

    Public Sub SeasonHelp()
        Dim clsHlp As New clsGblSearch
        Dim strName As String
        Dim strSql As String
        Dim strVal() As String
        Dim strField() As String
        Dim arrData As clsGblSearch.GeneralDistinctHlp

        ' ReDim(2) makes three slots, and only indices 0 and 1 are filled, pairing the Season
        ' column with SeasonId.
        ReDim strField(2)
        ReDim strVal(2)
        ReDim strField(2)
        ReDim strVal(2)
        arrData = New clsGblSearch.GeneralDistinctHlp
        strField(0) = "Season"
        strField(1) = "SeasonId"

        strVal(0) = "Season"
        strVal(1) = "Seasonid"

        strSql = "len(Season)>0"

        arrData = clsHlp.GeneralDistinctHelpID("Season", "Season,SeasonId", strField, strVal, "tblSeasonMst", strSql, Trim(txtSeason.Text))
        ' RetVal goes to Text and RetValID to Tag; that Tag is the key ProgramRefHelp later
        ' filters on through SeasonId.
        If arrData.Ret Then
            txtSeason.Text = arrData.RetVal
            txtSeason.Tag = arrData.RetValID
            txtProgramRef.Focus()
        End If
        arrData = New clsGblSearch.GeneralDistinctHlp
    End Sub


    Private Sub lblStyle_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblStyle.LinkClicked
        Dim args As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call txtStyle_KeyDown(sender, args)
    End Sub

    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim args As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call txtProgramRef_KeyDown(sender, args)
    End Sub

    Private Sub txtProgramRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProgramRef.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ProgramRefHelp()
        End If
    End Sub

    Private Sub txtProgramRef_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProgramRef.KeyUp
        ' Emptying the box also drops the quoted list in Tag, so no value from an earlier
        ' selection stays in the filter.
        If Trim(txtProgramRef.Text) = "" Then
            txtProgramRef.Tag = ""
        End If
    End Sub

    Private Sub txtSeason_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSeason.TextChanged

    End Sub


    Private Sub HistorySave()
        ' All history fields are set before SaveHistory is called. The comment becomes a single
        ' space when no style is entered.
        History_Form_Id = 47
        If Trim(txtStyle.Text) <> "" Then
            History_Transaction_Comments = " Style : " & Trim(txtStyle.Text)
        Else
            History_Transaction_Comments = " "
        End If
        History_Transaction_Type = "Print"
        ' The track-changes note is trimmed and cut to its first 200 characters.
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' The note lives only in this Tag until HistorySave reads it. Cancelling the input box
        ' stores an empty string.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

    Private Sub LinkLabelSampleType_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelSampleType.LinkClicked
        Call SampleType()
    End Sub

    Private Sub SampleType()
        Dim clsHlp As New clsGblSearch
        Dim strSql As String
        Dim arrData As clsGblSearch.GeneralDistinctHlpMulti

        arrData = New clsGblSearch.GeneralDistinctHlpMulti

        ' This uses the same comma-joined Text and quoted-list Tag as ProgramRefHelp, but the
        ' current text is passed without trimming.
        arrData = clsHlp.GeneralDistinctHelpMulti("SampleType", "SampleType", "tblSampleTypeMst", strSql, TextBoxSampleType.Text)

        If arrData.Ret Then
            TextBoxSampleType.Text = arrData.RetVal(0)
            TextBoxSampleType.Tag = "'" & arrData.RetVal(0) & "'"
            For i As Integer = 1 To UBound(arrData.RetVal)
                TextBoxSampleType.Text = TextBoxSampleType.Text & "," & arrData.RetVal(i)
                TextBoxSampleType.Tag = TextBoxSampleType.Tag & ",'" & arrData.RetVal(i) & "'"
            Next
        End If
        arrData = New clsGblSearch.GeneralDistinctHlpMulti
    End Sub

    Private Sub TextBoxSampleType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSampleType.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            SampleType()
        End If
    End Sub

    Private Sub lilblBuyerGroup_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblBuyerGroup.LinkClicked
        Dim args As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call txtBGroup_KeyDown(sender, args)
    End Sub

    Private Sub txtBGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim clsHlp As New clsGblSearch
            Dim arrData As clsGblSearch.BuyerType

            arrData = clsHlp.BuyerHelp(Trim(txtBGroup.Text), False, 0)
            ' A cancelled lookup leaves the text and Tag untouched. On success Tag holds BuyerId
            ' and focus moves to the buyer box.
            If arrData.Ret = False Then Exit Sub
            txtBGroup.Text = arrData.Buyer
            txtBGroup.Tag = arrData.BuyerId
            txtBuyer.Focus()

        End If
    End Sub

    Private Sub txtBGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyUp
        ' This box sets Tag to 0 where the other boxes use an empty string; Val treats both as no
        ' selection.
        If Trim(txtBGroup.Text) = "" Then txtBGroup.Tag = 0
    End Sub

    Private Sub lblDivision_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblDivision.LinkClicked
        Dim args As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call txtDivision_KeyDown(sender, args)
    End Sub

    Private Sub txtDivision_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            DivisionMstHelp()
        ElseIf e.KeyCode = Keys.Back Then
            txtDivision.Tag = 0
            txtDivision.Text = ""
        End If
    End Sub

    Private Sub txtDivision_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyUp
        If Len(Trim(txtDivision.Text)) = 0 Then
            txtDivision.Tag = ""
        End If
    End Sub

    Public Sub DivisionMstHelp()

        Dim clsHlp As New clsGblSearch
        Dim arrData As clsGblSearch.DivisionType
        arrData = New clsGblSearch.DivisionType
        ' The result overwrites both the text and the Tag. Val turns a blank or non-numeric DivId
        ' into 0.
        arrData = clsHlp.DivisionMaster(Trim(txtDivision.Text))
        txtDivision.Text = Trim(arrData.Division)
        txtDivision.Tag = Val(arrData.DivId)
        arrData = New clsGblSearch.DivisionType

    End Sub

    Private Sub txtCompany_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        ' The lookup opens only while no company key is held. Once a company is chosen, Enter and
        ' F2 do nothing until the text is emptied and KeyUp clears the Tag.
        If Val(txtCompany.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            CompanyHelp()
        End If
    End Sub

    Private Sub txtCompany_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Tag = ""
        End If
    End Sub


End Class
