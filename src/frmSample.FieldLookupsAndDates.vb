' Partial form code that fills sample-entry fields from lookup dialogs, loads a sample photo,
' picks dates from a shared calendar panel and records a history entry. Each lookup field follows
' one pattern: a label click fakes an F2 key press, the textbox KeyDown opens a clsGblSearch
' dialog, and a successful pick writes display text to Text and the record id to Tag. Clearing a
' textbox resets its Tag, which the lookups and their filter strings read as "no selection". The
' four date buttons share one MonthCalendar, so the number stored in its Tag before it opens
' decides which textbox SelectDate fills.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop.Word
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports IsstControls.multbox.WovenGarment

Partial Public Class frmSample
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Retrieve Image From The DataBase,And Set To PicBox 
    ''' </summary>
    ''' <param name="SampNo"></param>
    ''' <remarks></remarks>
    Private Sub RetriveImage(ByVal SampNo As Integer)
        Dim objWovenService As New WovenServ.WovenService
        Dim dsImage As New DataSet

        ' The service call sits outside the Try, so an error from it reaches the caller; errors
        ' inside the Try are swallowed and leave the picture box as it was.
        dsImage = objWovenService.KSamplePhotoRetrieve(Val(SampNo))
        Dim buffer() As Byte
        Dim aFullFileName As System.IO.MemoryStream

        Try
            If dsImage.Tables.Count > 0 AndAlso dsImage.Tables(0).Rows.Count > 0 Then
                ' A picture value of ten bytes or fewer is handled the same as a null one and
                ' clears the photo.
                If Not IsDBNull(dsImage.Tables(0).Rows(0).Item("SampPic")) AndAlso Val(dsImage.Tables(0).Rows(0).Item("SampPic").length) > 10 Then
                    buffer = dsImage.Tables(0).Rows(0).Item("SampPic")
                    ' The stream is not disposed here, because an image created by
                    ' Image.FromStream needs its stream to stay open for as long as the image is
                    ' used.
                    aFullFileName = New System.IO.MemoryStream(buffer)
                    TempImg = Image.FromStream(aFullFileName)
                    ' A copy goes to a fixed file name in the user's temp folder, so each call
                    ' replaces the previous copy; if this save throws, the picture box below is
                    ' not updated.
                    TempImg.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                    With pbxPhoto
                        .Image = TempImg
                        .SizeMode = PictureBoxSizeMode.StretchImage
                        .BorderStyle = BorderStyle.Fixed3D
                    End With
                    lblnotfound.Visible = False
                    BtnClearImg.Enabled = True
                Else
                    ClearPhoto()
                End If
            Else
                ClearPhoto()
            End If
        Catch oException As Exception
        End Try
        Exit Sub
    End Sub
    Private Sub BtnClearImg_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClearImg.Click
        Try
            ClearPhoto()
        Catch ex As Exception
            VB.MsgBox("Unable to clear image", 16, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the pre-costing lookup only while no cost is selected; txtCostNo_KeyUp resets the Tag
    ''' to 0 when the box is emptied, so the user must clear it to choose again.
    ''' </summary>
    Private Sub CostNoHelp()
        Dim strCriteria As String
        Dim Cost As clsGblSearch.Costtype
        Dim clsSearch As clsGblSearch
        If Val(txtCostNo.Tag) <> 0 Then Exit Sub
        clsSearch = New clsGblSearch
        Cost = New clsGblSearch.Costtype
        ' strCriteria starts as Nothing, so with a buyer Tag of 12 the filter becomes " And
        ' Buyerid =12"; with no buyer the lookup gets no extra filter.
        If Val(txtBuyer.Tag) > 0 Then strCriteria = strCriteria & " And Buyerid =" & Val(txtBuyer.Tag)
        Cost = clsSearch.preCostingHelp(Trim(txtCostNo.Text), strCriteria, True)
        If Cost.Ret Then
            ' The display cost number goes through Val, so the box shows its numeric value, while
            ' the Tag holds the cost id used elsewhere.
            txtCostNo.Text = Val(Cost.CostsNo)
            txtCostNo.Tag = Val(Cost.CostNo)
            txtCostDt.Value = Trim(Cost.CostDt)
            txtSeason.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Opens the enquiry lookup filtered by whichever of company, buyer and garment already have an
    ''' id, and copies the chosen enquiry's number, id and date to the form.
    ''' </summary>
    Private Sub EnqNoHelp()
        Dim objWovenService As New WovenServ.WovenService
        Dim ds As New DataSet

        Dim clsSearch As clsGblSearch
        Dim Enq As clsGblSearch.EnqType
        Dim Criteria As String
        Dim EnqNo As Long

        clsSearch = New clsGblSearch
        Enq = New clsGblSearch.EnqType

        ' Filters are appended in order, so company 3 and buyer 7 with no garment give " And
        ' E.CompanyID = 3 And E.BuyerID=7"; empty Tags go through Val as 0 and are skipped.
        If Val(txtCompany.Tag) > 0 Then Criteria = Criteria & " And E.CompanyID = " & Val(txtCompany.Tag)

        If Val(txtBuyer.Tag) <> 0 Then Criteria = Criteria & " And E.BuyerID=" & Val(txtBuyer.Tag)

        If Val(txtGarDesc.Tag) <> 0 Then Criteria = Criteria & " and E.GarmentId=" & Val(txtGarDesc.Tag)

        Enq = clsSearch.EnqHelp(Trim(TxtEnqNo.Text), Criteria, False)
        If Enq.Ret Then
            TxtEnqNo.Text = Trim(Enq.EnqsNo)
            TxtEnqNo.Tag = Val(Enq.EnqNo)
            txtEnqDt.Value = Trim(Enq.EnqDt)
            txtCostNo.Focus()
        End If
        clsSearch = Nothing
        Enq = New clsGblSearch.EnqType
        ' When nothing was picked, the enquiry Tag stays 0 and the cursor is set back to the
        ' default.
        If Val(TxtEnqNo.Tag) = 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Opens the users lookup for active users ("Y") only, starting from the typed merchandiser
    ''' code, and moves focus to the supplier on a successful pick.
    ''' </summary>
    Public Sub UsersHelp()

        Dim clsSearch As New clsGblSearch
        Dim User As New clsGblSearch.UsersType
        Dim strActive As String
        strActive = "Y"
        User = clsSearch.UsersHelp(Trim(txtMerchand.Text), 1, Trim(strActive), "Users Help")
        If User.Ret Then
            txtMerchand.Text = Trim(User.UserCode)
            txtMerchand.Tag = Val(User.userid)
            txtSupplier.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Opens the UOM master lookup with the given text as its starting value; any error is shown to
    ''' the user as a message instead of being passed on.
    ''' </summary>
    Private Sub UOMHelp(ByVal strDefltxt As String)
        Dim clsSearch As clsGblSearch
        clsSearch = New clsGblSearch
        Dim UOM As clsGblSearch.UOMType
        UOM = New clsGblSearch.UOMType
        Try
            UOM = clsSearch.UOMMasterHelp("", "UOM Master", Trim(strDefltxt), 1, "UOM Code")
            If UOM.Ret = True Then
                txtUOM.Text = Trim(UOM.UOMCode)
                txtUOM.Tag = Val(UOM.UOMId)
                txtMerchand.Focus()
            End If
            UOM = New clsGblSearch.UOMType
            clsSearch = Nothing
        Catch ex As Exception
            VB.MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, Me.Text)
        End Try
    End Sub

    Private Sub lblCostNo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblCostNo.Click
        ' A label click builds an F2 key event and passes it to the KeyDown handler, so clicking
        ' the caption opens the same lookup as pressing F2.
        Dim KEY As New KeyEventArgs(Keys.F2)
        txtCostNo_KeyDown(sender, KEY)
    End Sub

    Private Sub txtCostNo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCostNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then CostNoHelp()
    End Sub

    Private Sub txtCostNo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCostNo.KeyPress
        ' The single quote key is swallowed, so typed text never contains that character when it
        ' is passed into a lookup.
        If e.KeyChar = Chr(39) Then e.Handled = True
    End Sub

    Private Sub txtCostNo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCostNo.KeyUp
        ' An empty box means no cost is selected; resetting the Tag lets CostNoHelp run again.
        If Trim(txtCostNo.Text).Length = 0 Then txtCostNo.Tag = 0
    End Sub

    Private Sub lblEnqNo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblEnqNo.Click
        Dim KEY As New KeyEventArgs(Keys.F2)
        TxtEnqNo_KeyDown(sender, KEY)
    End Sub

    Private Sub TxtEnqNo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtEnqNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then EnqNoHelp()
    End Sub

    Private Sub TxtEnqNo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtEnqNo.KeyPress
        If e.KeyChar = Chr(39) Then e.Handled = True
    End Sub

    Private Sub TxtEnqNo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtEnqNo.KeyUp
        If Trim(TxtEnqNo.Text).Length = 0 Then TxtEnqNo.Tag = 0
    End Sub

    Private Sub lblMerchand_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblMerchand.Click
        Dim KEY As New KeyEventArgs(Keys.F2)
        txtMerchand_KeyDown(sender, KEY)
    End Sub

    Private Sub txtMerchand_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtMerchand.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then UsersHelp()
    End Sub

    Private Sub txtMerchand_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtMerchand.KeyPress
        If e.KeyChar = Chr(39) Then e.Handled = True
    End Sub

    Private Sub txtMerchand_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtMerchand.KeyUp
        If Trim(txtMerchand.Text).Length = 0 Then txtMerchand.Tag = 0
    End Sub

    Private Sub lblUOM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblUOM.Click
        Dim KEY As New KeyEventArgs(Keys.F2)
        txtUOM_KeyDown(sender, KEY)
    End Sub

    Private Sub txtUOM_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtUOM.KeyDown
        ' Enter or F2 both open the UOM lookup, seeded with the trimmed text already typed.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then UOMHelp(Trim(txtUOM.Text))
    End Sub

    Private Sub txtUOM_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtUOM.KeyUp
        If Trim(txtUOM.Text).Length = 0 Then txtUOM.Tag = 0
    End Sub

    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBuyer.KeyUp
        ' The buyer Tag is reset to an empty string rather than 0; the filter builders read it
        ' through Val, which gives 0 for both.
        If Len(txtBuyer.Text) = 0 Then txtBuyer.Tag = ""
    End Sub

    Private Sub txtStyle_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtStyle.KeyPress
        ' Enter moves through Style, Order No, Art No, Model No, Sample Type, Sample Ref, Original
        ' Sample Ref, UOM, Quantity and then Company.
        If e.KeyChar = Chr(13) Then txtOrderNo.Focus()
    End Sub

    Private Sub txtOrderNo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtOrderNo.KeyPress
        If e.KeyChar = Chr(13) Then txtArtNo.Focus()
    End Sub

    Private Sub txtArtNo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtArtNo.KeyPress
        If e.KeyChar = Chr(13) Then txtModelNo.Focus()
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtQty.KeyPress
        If e.KeyChar = Chr(13) Then txtCompany.Focus()
    End Sub

    Private Sub cboSampleType_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cboSampleType.KeyPress
        If e.KeyChar = Chr(13) Then TextBoxSampleRef.Focus()
    End Sub

    Private Sub TextBoxSampleRef_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxSampleRef.KeyPress
        If e.KeyChar = Chr(13) Then ComboBoxOrgSampleRef.Focus()
    End Sub

    Private Sub ComboBoxOrgSampleRef_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ComboBoxOrgSampleRef.KeyPress
        If e.KeyChar = Chr(13) Then txtUOM.Focus()
    End Sub

    Private Sub txtModelNo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtModelNo.KeyPress
        If e.KeyChar = Chr(13) Then cboSampleType.Focus()
    End Sub

    Private Sub txtUOM_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtUOM.KeyPress
        If e.KeyChar = Chr(13) Then txtQty.Focus()
    End Sub

    Private Sub txtFabric_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtFabric.KeyPress
        ' Enter in Fabric goes to Packing and then to Reference.
        If e.KeyChar = Chr(13) Then txtPacking.Focus()
    End Sub

    Private Sub txtPacking_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPacking.KeyPress
        If e.KeyChar = Chr(13) Then txtReference.Focus()
    End Sub


    ''' <summary>
    ''' On leaving a field, DisposeError is called and the field's background is set back to white,
    ''' undoing any highlight left on it.
    ''' </summary>
    Private Sub txtMerchand_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtMerchand.LostFocus
        Call DisposeError()
        txtMerchand.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtSupplier_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtSupplier.LostFocus
        Call DisposeError()
        txtSupplier.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtFabric_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtFabric.LostFocus
        Call DisposeError()
        txtFabric.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtArtNo_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtArtNo.LostFocus
        Call DisposeError()
        txtArtNo.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtStyle_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtStyle.LostFocus
        Call DisposeError()
        txtStyle.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtUOM_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtUOM.LostFocus
        Call DisposeError()
        txtUOM.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
    Private Sub txtGarDesc_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtGarDesc.KeyUp
        If Len(txtGarDesc.Text) = 0 Then txtGarDesc.Tag = ""
    End Sub

    Private Sub OptCosting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptCosting.CheckedChanged
        ' Only the checked state is handled: the IPO number and date fields are shown and
        ' relabelled for a cost number and date, order number and style become editable, and the
        ' repeat sample fields are hidden.
        If OptCosting.Checked Then
            OptRegular.ForeColor = Color.Green
            lblIpoNo.Visible = True
            txtIpoNo.Visible = True
            lblDate.Visible = True
            txtOrderDT.Visible = True
            lblIpoNo.Text = "Cost No."
            lblDate.Text = "Cost Dt."
            txtOrderNo.ReadOnly = False
            txtStyle.ReadOnly = False
            lblRep.Visible = False
            txtRepSampNo.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Reads the bulk order header for the given IPO number and copies its sample type, fabric and
    ''' label into the form, then loads the buyer-order image when one is linked.
    ''' </summary>
    Public Function RetBulkHeader(ByVal lngIpono As Long) As DataSet
        Dim strSelect As String
        Dim ds As Object = New DataSet
        Dim SampImgId As Integer
        Try
            ' Val turns the number into plain digits before it is joined into the query text.
            strSelect = "Select Sample,Fabric,Label,F_ImageId from tblOrderHdr where Ipono=" & Val(lngIpono)
            ds = modCommon.ExecuateQuery(strSelect)
            If ds.tables.count <> 0 Then
                If ds.tables(0).rows.count <> 0 Then
                    ' The sample value is added as a new combo item and then selected as the last
                    ' item, so each call adds another entry even when that text is already in the
                    ' list.
                    cboSampleType.Items.Add(Trim(ds.tables(0).rows(0).item("Sample")))
                    cboSampleType.SelectedIndex = cboSampleType.Items.Count - 1
                    txtFabric.Text = Trim(ds.tables(0).rows(0).item("Fabric"))
                    txtPacking.Text = Trim(ds.tables(0).rows(0).item("Label"))
                    ' An image id of 0, or a value Val cannot read as a number, skips the image
                    ' load.
                    SampImgId = Val(ds.tables(0).rows(0).item("F_ImageId"))
                    If Val(SampImgId) > 0 Then
                        RetriveImageFromBuyerOrder(SampImgId)
                    End If
                End If
            End If
        Catch ex As Exception
            VB.MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, Me.Text)
        End Try
    End Function
    ''' <summary>
    ''' Writes the calendar's selected date into the textbox chosen by MonthCalendar.Tag (1 to 4),
    ''' as the day without padding, the first three letters of MonthName, and the year, joined by
    ''' hyphens.
    ''' </summary>
    Private Sub SelectDate()
        If MonthCalendar.Tag = 1 Then
            txtOriginalSampleReceiptDate.Text = MonthCalendar.SelectionStart.Day & "-" & MonthName(MonthCalendar.SelectionStart.Month).Substring(0, 3) & "-" & MonthCalendar.SelectionStart.Year
        ElseIf MonthCalendar.Tag = 2 Then
            txtFabricRcdTargetDate.Text = MonthCalendar.SelectionStart.Day & "-" & MonthName(MonthCalendar.SelectionStart.Month).Substring(0, 3) & "-" & MonthCalendar.SelectionStart.Year
        ElseIf MonthCalendar.Tag = 3 Then
            txtFabricRcdDate.Text = MonthCalendar.SelectionStart.Day & "-" & MonthName(MonthCalendar.SelectionStart.Month).Substring(0, 3) & "-" & MonthCalendar.SelectionStart.Year
        ElseIf MonthCalendar.Tag = 4 Then
            txtSampleSendingDate.Text = MonthCalendar.SelectionStart.Day & "-" & MonthName(MonthCalendar.SelectionStart.Month).Substring(0, 3) & "-" & MonthCalendar.SelectionStart.Year
        End If
        ' The panel is hidden for any Tag value, including one outside 1 to 4, in which case no
        ' textbox changes.
        PanelCalenter.Visible = False
    End Sub

    Private Sub BtnOriginalSampleReceiptDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOriginalSampleReceiptDate.Click
        PanelCalenter.Visible = True
        ' The Tag must be set before the user picks a date, because SelectDate reads it to choose
        ' the target textbox; focusing the calendar lets Enter and Escape reach its KeyDown
        ' handler.
        MonthCalendar.Tag = 1
        MonthCalendar.Focus()
    End Sub

    Private Sub btnFabricRcdTargetDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFabricRcdTargetDate.Click
        PanelCalenter.Visible = True
        MonthCalendar.Tag = 2
        MonthCalendar.Focus()
    End Sub

    Private Sub btnFabricRcdDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFabricRcdDate.Click
        PanelCalenter.Visible = True
        MonthCalendar.Tag = 3
        MonthCalendar.Focus()
    End Sub

    Private Sub btnSampleSendingDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSampleSendingDate.Click
        PanelCalenter.Visible = True
        MonthCalendar.Tag = 4
        MonthCalendar.Focus()
    End Sub

    ''' <summary>
    ''' A mouse pick fills the field straight away; from the keyboard, Enter fills it and Escape
    ''' closes the panel without changing anything.
    ''' </summary>
    Private Sub MonthCalendar_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar.DateSelected
        SelectDate()
    End Sub

    Private Sub MonthCalendar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MonthCalendar.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectDate()
        ElseIf e.KeyCode = Keys.Escape Then
            PanelCalenter.Visible = False
        End If
    End Sub


    Private Sub LabelDivision_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelDivision.Click
        Dim KeyF2 As KeyEventArgs = New KeyEventArgs(Keys.F2)
        TextBoxDivision_KeyDown(sender, KeyF2)
    End Sub

    Private Sub TextBoxDivision_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxDivision.KeyDown
        ' F2 opens the division lookup, while Backspace clears both the text and the Tag at once,
        ' so the division is removed as a whole and never half edited.
        If e.KeyCode = Keys.F2 Then
            DivisionMstHelp()
        ElseIf e.KeyCode = Keys.Back Then
            TextBoxDivision.Tag = 0
            TextBoxDivision.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Copies the lookup result into the division box without checking whether a row was picked, so
    ''' whatever the lookup returns overwrites the text and the Tag.
    ''' </summary>
    Public Sub DivisionMstHelp()
        Dim clsserach As New clsGblSearch
        Dim Divi As New clsGblSearch.DivisionType
        Divi = clsserach.DivisionMaster(Trim(TextBoxDivision.Text))
        TextBoxDivision.Text = Trim(Divi.Division)
        TextBoxDivision.Tag = Val(Divi.DivId)
        Divi = New clsGblSearch.DivisionType
    End Sub

    Private Sub ChkRepeat_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkRepeat.CheckedChanged
        ' When checked, the sample number becomes read-only but stays enabled, so it can still be
        ' selected and copied; unchecking leaves it as it is.
        If ChkRepeat.Checked Then
            txtSampNo.ReadOnly = True
            txtSampNo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the shared History_ globals and then calls SaveHistory, which is called only after
    ''' every field is set.
    ''' </summary>
    Private Sub HistorySave()
        'TRACKCHANGES
        History_Form_Id = 31
        History_Transaction_Comments = "Sample No : " & Trim(txtSampNo.Text) & " " & "Style : " & Trim(txtStyle.Text)
        History_Transaction_Type = OpType
        ' The track-changes note is trimmed and cut to its first 200 characters.
        History_TrackChanges = VB.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelTrackChanges.Click
        ' The typed note is kept in the label's Tag until HistorySave reads it; cancelling the
        ' InputBox stores an empty string.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

    ''' <summary>
    ''' Both the link and F2 or Enter in the template name box open the same basic template lookup.
    ''' </summary>
    Private Sub LblLoadAllBasicTrims_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LblLoadAllBasicTrims.LinkClicked
        BasicTemplateHelp()
    End Sub

    Private Sub TextBoxTemplateName_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxTemplateName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            BasicTemplateHelp()
        End If
    End Sub

    Private Sub TextBoxTemplateName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxTemplateName.KeyUp
        ' Emptying the template name clears its Tag, so no template stays selected after its name
        ' is removed.
        If Len(TextBoxTemplateName.Text) = 0 Then
            TextBoxTemplateName.Tag = ""
        End If
    End Sub


End Class
