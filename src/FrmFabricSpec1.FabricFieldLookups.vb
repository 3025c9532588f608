' Handles keyboard, mouse and close events for a fabric specification form, mostly by opening
' clsGblSearch pick lists and copying the chosen record back into the textboxes. Each lookup
' writes the visible text to a textbox and the record id to its Tag. A matching KeyUp handler
' clears that Tag once the box is emptied, and for colour and both UOM boxes the F2 handler skips
' the lookup while Tag still holds a positive id. Label clicks reuse the F2 path by passing a
' synthetic Keys.F2 event to the textbox's KeyDown handler. FabricHelp fills the whole item panel
' from costing, sampling or master data and leaves out fabrics already listed in grdFabricDetails.
Imports Target.WovenServ
Partial Public Class FrmFabricSpec1
    Inherits System.Windows.Forms.Form

#Region "Click"
    Private Sub lblCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCompany.LinkClicked
    End Sub

#End Region

#Region "KeyUp"

    Private Sub TxtRepeatno_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRepeatno.KeyUp
        ' Clearing the Tag when the text is erased stops an old id from staying attached to an
        ' empty box, and it lets the F2 guards open the lookup again.
        If Len(TxtRepeatno.Text) = 0 Then TxtRepeatno.Tag = ""
    End Sub

#End Region

#Region "Validation"

    ''' <summary>
    ''' Moves the search field one step along a fixed cycle, CODE to DESC to STYLE to COLOR to SIZE
    ''' and back to CODE, and stores the next field in gblSearhby. For example "code" becomes DESC
    ''' and lblRef turns red. Empty or unknown input falls back to CODE.
    ''' </summary>
    Public Sub SearchBysel(ByVal StrSearch As String)

        ' All five labels go back to navy first, so after the Select only the label of the new
        ' field is red.
        lblItSize.ForeColor = Color.Navy
        lblRateUom.ForeColor = Color.Navy
        lblItColor.ForeColor = Color.Navy
        lblRef.ForeColor = Color.Navy
        Label10.ForeColor = Color.Navy

        ' UCase makes the match case-insensitive.
        Select Case UCase(StrSearch)
            Case "CODE"
                gblSearhby = "DESC"
                lblRef.ForeColor = Color.Red
            Case "DESC"
                gblSearhby = "STYLE"
                lblRateUom.ForeColor = Color.Red
            Case "STYLE"
                gblSearhby = "COLOR"
                lblItColor.ForeColor = Color.Red
            Case "COLOR"
                gblSearhby = "SIZE"
                lblItSize.ForeColor = Color.Red
            Case "SIZE"
                gblSearhby = "CODE"
                Label10.ForeColor = Color.Red
            Case Else
                gblSearhby = "CODE"
                Label10.ForeColor = Color.Red
        End Select

    End Sub

    Private Sub txtCons_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCons.KeyPress
        ' Only digits, the decimal point and backspace get through. Every other typed character is
        ' swallowed by setting Handled.
        If ((e.KeyChar >= "0" And e.KeyChar <= "9") Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back)) Then Return
        e.Handled = True
    End Sub

    Private Sub txtAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAllow.KeyPress
        If ((e.KeyChar >= "0" And e.KeyChar <= "9") Or (e.KeyChar = ".") Or (e.KeyChar = ControlChars.Back)) Then Return
        e.Handled = True
    End Sub
    Private Sub ChkClear_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkClear.CheckedChanged

    End Sub

    ''' <summary>
    ''' Only a right-click clears the item panel through ClearItems. A left click just toggles the
    ''' box.
    ''' </summary>
    Private Sub ChkClear_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChkClear.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ClearItems()
        End If
    End Sub

    Private Sub FrmTrimSpec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    Private Sub FrmTrimSpec_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' GuIdentity is set before the check, so it changes even when the close is cancelled.
        GuIdentity = "T"
        ' Closing is blocked while the grid still has rows, unless BlnMstAuto is True.
        If grdFabricDetails.MaxRows > 0 And BlnMstAuto = False Then
            MsgBox("Some Items available Spec list,Pls Properly Cancel then Exit from the Specification", MsgBoxStyle.Information, Text)
            e.Cancel = True

        End If
    End Sub

    Private Sub txtcolor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcolor.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' Val of an empty Tag is 0, so the lookup opens only when no colour id is held yet.
            ' The user must empty the box, which clears the Tag in KeyUp, before picking again.
            If Val(txtcolor.Tag) > 0 Then Exit Sub
            ColorMasterhelp(txtcolor.Text)
        End If
    End Sub

    ''' <summary>
    ''' Whatever the handler is called, the Handles clause decides the control. These four handlers
    ''' keep apostrophes out of txtcolor, txtGSM, txtcomposition and txtrate.
    ''' </summary>
    Private Sub txtItdesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcolor.KeyPress
        If e.KeyChar = "'" Then e.Handled = True
    End Sub
    Private Sub txtITColor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGSM.KeyPress
        If e.KeyChar = "'" Then e.Handled = True
    End Sub
    Private Sub txtItSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcomposition.KeyPress
        If e.KeyChar = "'" Then e.Handled = True
    End Sub
    Private Sub txtrate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtrate.KeyDown

    End Sub
    Private Sub txtItStyle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtrate.KeyPress
        If e.KeyChar = "'" Then e.Handled = True
    End Sub
    Private Sub lblcurrency_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcurrency.Click
        ' Reuses the F2 lookup by passing a fabricated F2 key event, so clicking the label behaves
        ' like pressing F2 in the box.
        Call txtcurrency_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub

    Private Sub txtcurrency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcurrency.KeyDown

        If e.KeyCode = Keys.F2 Then
            Dim objCountryType As New clsGblSearch.CountryType
            ' Uses the form-level clsObj and passes the current text as the starting filter. There
            ' is no Tag guard here, so F2 always opens the list, and Tag receives the CountryId of
            ' the chosen row.
            objCountryType = clsObj.CountryMaster("", "Currency", Trim(txtcurrency.Text), 2)
            If objCountryType.Ret = True Then
                txtcurrency.Text = Trim(objCountryType.Currency)
                txtcurrency.Tag = Trim(objCountryType.CountryId)
            End If
            objCountryType = Nothing
        End If

    End Sub

    Private Sub lblColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcolor.Click
        Call txtcolor_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub
    Private Sub PositionHelp()
        ' The position list opens only in New or Edit mode, and only the text is set, never a Tag.
        If Optype = "New" Or Optype = "Edit" Then
            ' This local clsObj hides the form-level one used by txtcurrency_KeyDown.
            Dim clsObj As New clsGblSearch
            Dim objEnqType As New clsGblSearch.PosType
            objEnqType = clsObj.PositionHelp(Trim(txtposition.Text), "")
            If objEnqType.Ret Then
                txtposition.Text = objEnqType.Position
            End If
        End If
    End Sub
    Private Sub txtposition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtposition.KeyDown
        If e.KeyCode = Keys.F2 Then
            Call PositionHelp()
        ElseIf e.KeyCode = Keys.Enter Then
        End If
    End Sub
#End Region

#Region "Help"
    ''' <summary>
    ''' Opens the fabric pick list for the selected source (costing, sampling or master) and copies
    ''' the chosen item's fields into the entry panel.
    ''' </summary>
    Private Sub FabricHelp(ByVal strDefltxt As String)
        Dim WoveObj As New WovenServ.WovenService
        ' A costing or sampling source needs a resolved number id in its Tag. Otherwise the method
        ' warns and stops before any lookup.
        If Val(txtCostNo.Tag) = 0 And RdoCost.Checked = True Then
            MsgBox(" Costing Not Availabe", MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        If Val(txtSampleNo.Tag) = 0 And RdoSample.Checked = True Then
            MsgBox(" Sampling Not Availabe", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        Dim clsObj As New clsGblSearch
        Dim enqItem As New clsGblSearch.ItemCodeType

        Dim objSrip As String = ""
        Dim Strsupno As String
        ' strCostconid starts as Nothing, which VB string concatenation treats as empty, so the
        ' master lookup receives no condition.
        Dim strCostconid As String
        Dim ShadeCode As String
        Dim I As Integer

        Dim ItemSource As String
        Try
            ' Gathers the non-zero fabric ids from the CellTag of column 2 in every grid row. For
            ' example, tags 12, 0 and 15 build "12,15,", which is trimmed to " And F.FabId Not in
            ' (12,15)". This keeps fabrics already in the spec out of the costing and sampling
            ' lists.
            If RdoCost.Checked = True Or RdoSample.Checked = True Then
                With grdFabricDetails
                    For I = 1 To .MaxRows
                        .Row = I
                        .Col = 2
                        If Val(.CellTag) <> 0 Then objSrip = objSrip & Val(.CellTag) & ","
                    Next I
                    If objSrip.Length <> 0 Then
                        objSrip = Microsoft.VisualBasic.Left(objSrip, objSrip.Length - 1)
                        strCostconid = strCostconid & " And F.FabId Not in (" & objSrip & ")"
                    End If
                End With
            End If
            ' Each source adds its own number filter and passes a source letter to its search
            ' call: C for costing, S for sampling, O for master.
            If RdoCost.Checked = True Then
                strCostconid = strCostconid & " and Costno= " & Val(txtCostNo.Tag)
                ItemSource = "C"
                enqItem = clsObj.CostItemCodeRet(Trim(strDefltxt), strCostconid, True, 1, ItemSource)

            ElseIf RdoSample.Checked = True Then
                strCostconid = strCostconid & " and sampno=" & Val(txtSampleNo.Tag)
                ItemSource = "S"
                enqItem = clsObj.SampleItemCodeRet(Trim(strDefltxt), strCostconid, True, 1, ItemSource)

            ElseIf RdoMaster.Checked = True Then
                ItemSource = "O"
                enqItem = clsObj.ItemCodeRet(Trim(strDefltxt), strCostconid, True, 1, ItemSource)
            End If

            ' Both TxtItCode and txtItem take FabId as their Tag. GSM is shown with three decimals
            ' and rate with two, so a GSM of 180 displays as 180.000. Currency gets text only,
            ' with no Tag.
            If enqItem.Ret = True Then
                TxtItCode.Text = Trim(enqItem.ItemCode)
                TxtItCode.Tag = Val(enqItem.FabId)

                txtItem.Text = Trim(enqItem.Fabric)
                txtItem.Tag = Val(enqItem.FabId)

                txtcomposition.Text = Trim(enqItem.Composition)
                txtcomposition.Tag = Val(enqItem.Contentid)

                txtGSM.Text = Format(Val(enqItem.GSM), "#0.000")
                txtUOMQTY.Text = Trim(enqItem.UOMCode)
                txtUOMQTY.Tag = Val(enqItem.UOMID)

                txtrate.Text = Format(Val(enqItem.Rate), "#0.00")
                txtUOMRate.Text = Trim(enqItem.RateUOMCode)
                txtUOMRate.Tag = Val(enqItem.RateUOMId)
                CboSource.Text = Trim(enqItem.source)

                txtposition.Text = Trim(enqItem.Position)
                txtCons.Text = Val(enqItem.Cons)
                txtAllow.Text = Val(enqItem.Allow)
                txtRemarks.Text = Trim(enqItem.Remarks)
                txtcurrency.Text = Trim(enqItem.Currency)

            End If

        Catch ex As Exception
            ' Any failure during the lookup or field copy is reported in a message box, and the
            ' fields already copied stay as they are.
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Colour search with an empty condition. The chosen ColorId goes into the Tag without Val,
    ''' unlike most other lookups.
    ''' </summary>
    Private Sub ColorMasterhelp(Optional ByVal StrDefText As String = "")
        Dim clsobj As New clsGblSearch
        Dim enqItem As New clsGblSearch.ColorCode
        Dim strCondition As String
        strCondition = ""
        enqItem = clsobj.ColorDescHelp(Trim(StrDefText), strCondition, 1)
        If enqItem.Ret = True Then
            txtcolor.Text = enqItem.ColorDesc
            txtcolor.Tag = (enqItem.ColorId)
        End If
    End Sub

    ''' <summary>
    ''' Differs from UOMHelp only in the last argument passed to UOMMasterHelp and in the textbox it
    ''' fills. Both store the trimmed id string in the Tag.
    ''' </summary>
    Private Sub RateUOMHelp(ByVal strDefText As String)
        Dim clsobj As New clsGblSearch
        Dim objUom As New clsGblSearch.UOMType
        objUom = clsobj.UOMMasterHelp("", "UOM Master", strDefText, 1, "Rate UOM")
        If objUom.Ret = True Then
            txtUOMRate.Text = Trim(objUom.UOMCode)
            txtUOMRate.Tag = Trim(objUom.UOMId)
        End If
        objUom = Nothing
        clsobj = Nothing
    End Sub
    Private Sub UOMHelp(ByVal StrDefText As String)
        Dim clsobj As New clsGblSearch
        Dim objUom As New clsGblSearch.UOMType
        objUom = clsobj.UOMMasterHelp("", "UOM Master", StrDefText, 1, "UOM")
        If objUom.Ret = True Then
            txtUOMQTY.Text = Trim(objUom.UOMCode)
            txtUOMQTY.Tag = Trim(objUom.UOMId)
        End If
        objUom = Nothing
        clsobj = Nothing
    End Sub
    ''' <summary>
    ''' The caller has no Tag guard, so F2 on the style box always reopens this list.
    ''' </summary>
    Private Sub StylishHelp(ByVal strDefltxt As String)
        Dim objStylish As New clsGblSearch.StylishType
        Dim clsObj As New clsGblSearch
        Try
            objStylish = clsObj.StylishMaster(Trim(strDefltxt))
            If objStylish.Ret = True Then
                txtstylies.Text = Trim(objStylish.StylishDesc)
                txtstylies.Tag = Val(objStylish.StylishId)
            End If
            objStylish = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub
#End Region

#Region "Grid"
    Private Sub txtcolor_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtcolor.KeyUp
        If Len(txtcolor.Text) = 0 Then txtcolor.Tag = ""
    End Sub
    Private Sub txtrate_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtrate.KeyUp

    End Sub
    ''' <summary>
    ''' Same guard as colour: once a UOM id is held, F2 does nothing until the box is emptied.
    ''' </summary>
    Private Sub txtUOMQTY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMQTY.KeyDown
        If e.KeyCode = Keys.F2 Then
            If Val(txtUOMQTY.Tag) > 0 Then Exit Sub
            UOMHelp(Trim(txtUOMQTY.Text))
        End If
    End Sub
    Private Sub txtUOMQTY_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMQTY.KeyUp
        If Len(txtUOMQTY.Text) = 0 Then txtUOMQTY.Tag = ""
    End Sub

    Private Sub txtUOMRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMRate.KeyDown

        If e.KeyCode = Keys.F2 Then
            If Val(txtUOMRate.Tag) > 0 Then Exit Sub
            RateUOMHelp(Trim(txtUOMRate.Text))
        End If
    End Sub

    Private Sub lblUOMQTY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUOMQTY.Click
        Call txtUOMQTY_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub
    Private Sub lblRateUom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRateUom.Click
        Call txtUOMRate_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub
    Private Sub txtstylies_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstylies.KeyDown
        If e.KeyCode = Keys.F2 Then
            Call StylishHelp(txtstylies.Text)
        End If
    End Sub
    Private Sub txtstylies_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstylies.KeyUp
        If Len(txtstylies.Text) = 0 Then txtstylies.Tag = ""
    End Sub
    Private Sub lblstylish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblstylish.Click
        Call txtstylies_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub
    Private Sub Label28_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPos.Click
        Call txtposition_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub
    Private Sub RdoGColSizeOrder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call OptSelect()
    End Sub
    Private Sub txtUOMRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMRate.KeyUp
        If Len(txtUOMRate.Text) = 0 Then txtUOMRate.Tag = ""
    End Sub

    Private Sub txtUOMQTY_TextChanged(sender As Object, e As EventArgs) Handles txtUOMQTY.TextChanged

    End Sub
    Private Sub txtcurrency_TextChanged(sender As Object, e As EventArgs) Handles txtcurrency.TextChanged

    End Sub


    ''' <summary>
    ''' Flips every order at once based on the first item: if it is checked all are unchecked,
    ''' otherwise all are checked. Nothing happens while the list is disabled. Intcount and FindSel
    ''' are form-level variables.
    ''' </summary>
    Private Sub lblorderno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblorderno.Click
        If LstOrderNo.Enabled = False Then Exit Sub
        If LstOrderNo.GetItemChecked(0) = True Then
            FindSel = False
        Else
            FindSel = True
        End If
        With LstOrderNo
            For Intcount = 0 To .Items.Count - 1
                .SetItemChecked(Intcount, FindSel)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Style-wise mode disables the order list and unchecks every order.
    ''' </summary>
    Private Sub rdoStylewise_CheckedChanged(sender As Object, e As EventArgs) Handles rdoStylewise.CheckedChanged
        If rdoStylewise.Checked = True Then
            LstOrderNo.Enabled = False
            With LstOrderNo
                For Intcount = 0 To .Items.Count - 1
                    .SetItemChecked(Intcount, False)
                Next
            End With
        End If
    End Sub
    Private Sub rdoOrderwise_CheckedChanged(sender As Object, e As EventArgs) Handles rdoOrderwise.CheckedChanged
        ' The list is enabled and fully checked only when chkVaries is also ticked. Otherwise it
        ' stays as it was.
        If rdoOrderwise.Checked = True And chkVaries.Checked = True Then
            LstOrderNo.Enabled = True
            With LstOrderNo
                For Intcount = 0 To .Items.Count - 1
                    .SetItemChecked(Intcount, True)
                Next
            End With
        End If
    End Sub


    ''' <summary>
    ''' Fills the shared history globals and then calls SaveHistory, which reads them, so they must
    ''' be set first. The form id is fixed at 34.
    ''' </summary>
    Private Sub HistorySave()
        History_Form_Id = 34
        History_Transaction_Comments = " Ipono : " & Trim(txtIpono.Text) & " Style : " & Trim(txtStyle.Text)
        History_Transaction_Type = Optype
        ' Left caps the track-changes note at 200 characters, so a 250-character entry keeps only
        ' its first 200.
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' InputBox returns an empty string on Cancel, so cancelling wipes any earlier note.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

#End Region

End Class
