' Filter lookups for the form: each filter box shows a name in Text and keeps its key in Tag, a
' search dialog from clsGblSearch or ObjHelp fills both, and Backspace clears them. Label clicks
' build an F2 KeyEventArgs and call the box's KeyDown handler, so F2, Enter and label clicks all
' take the same path. Tags chosen earlier (company, buyer, season, style, division, garment, user)
' are read later to build SQL WHERE fragments, so the style and costing searches narrow by
' whatever was already picked. HistorySave loads the shared History_ values before it calls
' SaveHistory.
Imports Microsoft.Office.Interop
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient

Partial Public Class frmSampleStatus
    Inherits System.Windows.Forms.Form

    Private Sub LlblSampleNo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Val gives 0 for empty text or text that doesn't start with a digit, so EnqHelp runs in
        ' those cases.
        If Val(txtseason.Text) = 0 Then
            EnqHelp()
        End If
    End Sub
    ''' <summary>
    ''' Opens the season master search seeded with the typed text; on cancel (Ret False) Text and
    ''' Tag stay as they were, otherwise the name goes to Text and the numeric id to Tag.
    ''' </summary>
    Private Sub SeasonHelp()
        Dim Obj As Object = New clsGblSearch
        Dim RetVal As clsGblSearch.SeasonType
        RetVal = Obj.SeasonMaster(Trim(txtseason.Text))
        If RetVal.Ret = False Then
            Exit Sub
        End If
        txtseason.Text = Trim(RetVal.Season)
        txtseason.Tag = Val(RetVal.SeasonId)
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Only opens the search while no season id is held; an empty or "" Tag reads as 0 through
        ' Val.
        If Val(txtseason.Tag) = 0 Then
            SeasonHelp()
        End If
    End Sub
    Private Sub ChkSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSummary.CheckedChanged

    End Sub
    Private Sub txtseason_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Clearing the text also drops the id, so stylehelp and CostingHelp stop filtering by
        ' season.
        If Len(txtseason.Text) = 0 Then txtseason.Tag = ""
    End Sub
    

    Private Sub cmbtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbtype.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Multi-select distinct style lookup over tblPrecosthdr, narrowed by the chosen company, buyer
    ''' and season. Text gets the plain names joined by commas; Tag gets a quoted, escaped list for
    ''' an SQL IN clause, e.g. picking A and O'B gives Text "A,O'B" and Tag "'A','O''B'", which
    ''' CostingHelp inserts into " and Style in (...)".
    ''' </summary>
    Function stylehelp()
        Dim Cond As String = ""
        ' " 1=1 " lets every optional clause start with "and" whichever filters are present.
        Cond = " 1=1 "
        If Val(TxtCompany.Tag) > 0 Then
            Cond = Cond & "and CompanyId=" & Val(TxtCompany.Tag)
        End If
        If Val(TxtBuyer.Tag) > 0 Then
            Cond = Cond & " and BuyerId=" & Val(TxtBuyer.Tag)
        End If
        If Val(txtseason.Tag) > 0 Then
            Cond = Cond & " and SeasonId=" & Val(txtseason.Tag)
        End If
        Dim RetVal As New clsGblSearch.GeneralDistinctHlpMulti
        RetVal = ObjHelp.GeneralDistinctHelpMulti("Style", "Style", "tblPrecosthdr", Cond, txtstyle.Text)
        If RetVal.Ret Then
            txtstyle.Text = RetVal.RetVal(0)
            txtstyle.Tag = "'" & Replace(RetVal.RetVal(0), "'", "''") & "'"
            ' With a single pick UBound is 0, so the loop doesn't run and Text and Tag hold one
            ' item.
            For I As Integer = 1 To UBound(RetVal.RetVal)
                txtstyle.Text = txtstyle.Text & "," & RetVal.RetVal(I)
                txtstyle.Tag = txtstyle.Tag & ",'" & Replace(RetVal.RetVal(I), "'", "''") & "'"
            Next
        End If
        RetVal = New clsGblSearch.GeneralDistinctHlpMulti
    End Function
    ''' <summary>
    ''' Season lookup over distinct Season/SeasonId pairs in PreCostHdr, skipping empty season names
    ''' and narrowed by the chosen buyer; on success the name goes to Text and the id to Tag.
    ''' </summary>
    Public Function SeasonHelpNew() As Object
        ReDim StrFldName(2), StrFldCap(2)  'Redefined For Each Search For Same Caption Be Used
        Dim Cond As String = ""
        Dim oSearchReturns As New clsGblSearch.GeneralDistinctHlp
        StrFldName(0) = "Season" : StrFldCap(0) = "Season"
        StrFldName(1) = "SeasonId" : StrFldCap(1) = "Seasonid"
        Cond = "len(Season)>0"
        If Val(TxtBuyer.Tag) > 0 Then
            Cond = Cond & " and BuyerId=" & Val(TxtBuyer.Tag)
        End If
        oSearchReturns = ObjHelp.GeneralDistinctHelpID("Season", "Season,SeasonId", StrFldName, StrFldCap, "PreCostHdr", Cond, Trim(txtseason.Text))
        If oSearchReturns.Ret = True Then
            txtseason.Text = oSearchReturns.RetVal
            txtseason.Tag = oSearchReturns.RetValID
        End If
        oSearchReturns = Nothing
    End Function
    Private Sub llblseason_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        SeasonHelpNew()
    End Sub
    ''' <summary>
    ''' F2 always opens the search, Enter only while no id is held, and Backspace resets Tag to 0
    ''' but keeps the text, so the season filter is dropped until a new pick.
    ''' </summary>
    Private Sub txtseason_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtseason.KeyDown
        If e.KeyCode = Keys.F2 Then
            SeasonHelpNew()

        ElseIf e.KeyCode = Keys.Enter Then
            If Val(txtseason.Tag) = 0 Then SeasonHelpNew()

        ElseIf e.KeyCode = Keys.Back Then
            txtseason.Tag = 0
        End If
    End Sub
    Private Sub txtstyle_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstyle.KeyDown
        If e.KeyCode = Keys.F2 Then
            stylehelp()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter opens the style search only on an empty box, so Enter on a filled box keeps
            ' the current selection.
            If Trim(txtstyle.Text) = "" Then stylehelp()

        ElseIf e.KeyCode = Keys.Back Then
            ' Backspace wipes both Text and the quoted list in Tag, since editing part of a
            ' multi-selection would leave the two out of step.
            txtstyle.Tag = "" : txtstyle.Text = ""

        End If
    End Sub
    Private Sub lblstyle_LinkClicked_1(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        stylehelp()
    End Sub

    ''' <summary>
    ''' Builds a condition from every filter box and passes it to preCostingHelp. Cond starts empty
    ''' and each clause begins with "And", so the fragment always opens with " And".
    ''' </summary>
    Private Sub CostingHelp()
        Dim Obj As New clsGblSearch, I As Long
        Dim Cond As String
        Dim RetVal As New clsGblSearch.Costtype
        If Val(TxtCompany.Tag) <> 0 Then
            Cond = Cond & " And CompanyID=" & Val(TxtCompany.Tag)
        End If
        If Val(TxtBuyer.Tag) <> 0 Then
            Cond = Cond & " And BuyerID=" & Val(TxtBuyer.Tag)
        Else
            ' With no buyer picked, the search is limited to the user's buyer list, appended
            ' exactly as held in gblUserDet.strBuyerIds.
            Cond = Cond & " And BuyerID in " & gblUserDet.strBuyerIds
        End If
        If Val(txtseason.Tag) > 0 Then
            Cond = Cond & " and SeasonId=" & Val(txtseason.Tag)
        End If
        ' A style list picked through stylehelp wins; typed text is used as one style only when
        ' Tag is empty, with single quotes doubled.
        If Len(txtstyle.Tag & "") > 0 Then
            Cond = Cond & " and Style in (" & txtstyle.Tag & ")"
        ElseIf Len(txtstyle.Text) > 0 Then
            Cond = Cond & " and Style='" & Replace(Trim(txtstyle.Text), "'", "''") & "'"
        End If
        If Val(txtDivision.Tag) > 0 Then
            Cond = Cond & " and DivId=" & Val(txtDivision.Tag)
        End If
        If Val(TxtGarment.Tag) > 0 Then
            Cond = Cond & " and GarmentId=" & Val(TxtGarment.Tag)
        End If
        If Val(txtUserCode.Tag) > 0 Then
            Cond = Cond & " and Merch_UserId=" & Val(txtUserCode.Tag)
        End If
        Try
            ' Adding the FinYear parameter inside the Try means a failure there or in the search
            ' shows a message box instead of leaving the handler.
            Cond = Cond & " And FinYear='" & gblParameterValue("FinYear", gblCompDet.CompanyId) & "'"

            RetVal = Obj.preCostingHelp(Trim(txtcostno.Text), Cond, True)
            If RetVal.Ret Then
                ' Text shows the CostsNo value and Tag keeps the CostNo value, both passed through
                ' Val.
                txtcostno.Text = Val(RetVal.CostsNo)
                txtcostno.Tag = Val(RetVal.CostNo)
            End If
        Catch myex As Exception
            MsgBox(myex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    Private Sub txtcostno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcostno.KeyDown
        ' The cost number keys act only when the form's Tag is "C"; otherwise F2, Enter, Backspace
        ' and the label click do nothing here.
        If Me.Tag = "C" Then
            If e.KeyCode = Keys.F2 Then
                CostingHelp()
            ElseIf e.KeyCode = Keys.Enter Then
                If Trim(txtcostno.Text) = "" Then CostingHelp()
            ElseIf e.KeyCode = Keys.Back Then
                txtcostno.Text = "" : txtcostno.Tag = ""
            End If
        End If
    End Sub
    Private Sub ChkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelectAll.CheckedChanged

    End Sub

    Private Sub txtcostno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcostno.TextChanged

    End Sub


    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        ' Label clicks pass a made-up F2 key so they open the same search as pressing F2 in the
        ' box.
        Dim kyData As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TxtCompany_KeyDown(sender, kyData)
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Dim kyData As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TxtBuyer_KeyDown(sender, kyData)
    End Sub

    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Dim kyData As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtseason_KeyDown(sender, kyData)
    End Sub

    Private Sub lblStyles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStyles.Click
        Dim kyData As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtstyle_KeyDown(sender, kyData)
    End Sub

    Private Sub lblGarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Dim kyData As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TxtGarment_KeyDown(sender, kyData)
    End Sub


    Private Sub lblMerchant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMerchant.Click
        Dim kyData As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtUserCode_KeyDown(sender, kyData)
    End Sub

    Private Sub lblCostNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCostNo.Click
        Dim kyData As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtcostno_KeyDown(sender, kyData)
    End Sub
    ''' <summary>
    ''' Writes the Division and DivId that the master search returns straight into the box.
    ''' </summary>
    Public Sub DivisionMstHelp()
        Dim Obj As New clsGblSearch
        Dim RetVal As New clsGblSearch.DivisionType
        RetVal = Obj.DivisionMaster(Trim(txtDivision.Text))
        txtDivision.Text = Trim(RetVal.Division)
        txtDivision.Tag = Val(RetVal.DivId)
        RetVal = New clsGblSearch.DivisionType
    End Sub
    Private Sub txtDivision_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyDown
        ' F2 and Enter both open the division search, whether or not an id is already held.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            DivisionMstHelp()
        ElseIf e.KeyCode = Keys.Back Then
            txtDivision.Tag = 0 : txtDivision.Text = ""
        End If
    End Sub

    Private Sub txtDivision_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyUp
        ' An empty box sets Tag to "", which Val reads as 0, so CostingHelp leaves out the
        ' division clause.
        If Len(Trim(txtDivision.Text)) = 0 Then txtDivision.Tag = ""
    End Sub

    Private Sub lblDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDivision.Click
        Dim kyData As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtDivision_KeyDown(sender, kyData)
    End Sub

    Private Sub TxtCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCompany.TextChanged

    End Sub

    Private Sub ChkSummary_Click(sender As Object, e As EventArgs) Handles ChkSummary.Click

    End Sub

    ''' <summary>
    ''' Sets the shared History_ values that SaveHistory reads, so they must be assigned before the
    ''' call; 48 is the form id stored with the entry.
    ''' </summary>
    Private Sub HistorySave()
        History_Form_Id = 48

        If Trim(txtcostno.Text) <> "" Then
            ' Cost number and style go into the comment only when a cost number is entered;
            ' otherwise the comment is empty.
            History_Transaction_Comments = "Cost No: " + Trim(txtcostno.Text) + " Style : " + Trim(txtstyle.Text)
        Else : History_Transaction_Comments = ""
        End If

        History_Transaction_Type = "Print"
        ' Track changes text is cut to its first 200 characters.
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(sender As Object, e As EventArgs) Handles LabelTrackChanges.Click
        ' InputBox returns an empty string on cancel, so cancelling clears any earlier note.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub
    Private Sub lblBuyerGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyerGroup.Click
        Dim kyData As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtBGroup_KeyDown(sender, kyData)
    End Sub

    ''' <summary>
    ''' Buyer group lookup through BuyerHelp; a cancelled search leaves the box unchanged, and a
    ''' pick stores name and id and moves focus to the buyer box.
    ''' </summary>
    Private Sub txtBGroup_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Obj As New clsGblSearch
            Dim RetVal As New clsGblSearch.BuyerType

            RetVal = Obj.BuyerHelp(Trim(txtBGroup.Text), False, 0)
            If RetVal.Ret = False Then Exit Sub
            txtBGroup.Text = RetVal.Buyer
            txtBGroup.Tag = RetVal.BuyerId

            TxtBuyer.Focus()
        End If
    End Sub

    Private Sub txtBGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyUp
        ' Emptying the text resets the group id to 0.
        If Trim(txtBGroup.Text) = "" Then txtBGroup.Tag = 0
    End Sub

End Class
