' Maintains tax master records, each a tax name and percentage with an optional sub tax name and
' surcharge percentage. Toolbar clicks, and function keys routed to the same handler, switch the
' form between modes held in Optype: "New", "Edit", or empty while browsing. Clear, EnaDis and
' SubTaxValidate reset the fields and set which are enabled for each mode. Retrieve loads a record
' through a search and keeps its id in txtTaxName.Tag, which TaxSave and TaxDelete then use as the
' key. TaxSave sends the fields to the web service as one DataSet row, and an empty reply string
' means success.
Imports System.Windows.Forms
Imports System.Xml

Public Class FrmTaxMst

    ''' <summary>
    ''' Current mode: "New" after Add, "Edit" after Edit, and empty when idle or after a save or
    ''' mode reset. It is sent to the service in the OpType column, and it decides whether Retrieve
    ''' and the Enter-key navigation act.
    ''' </summary>
    Dim Optype As String
    ''' <summary>
    ''' Centres Panel1 on the form. For example, an 800 wide form with a 400 wide panel puts the
    ''' panel at x = 200. The load then starts in browse state with every box disabled and the sub
    ''' tax box unticked.
    ''' </summary>
    Private Sub FrmTaxMst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel1.Location = New Point((Me.Width - Panel1.Width) / 2, (Me.Height - Panel1.Height) / 2)
        Clear()
        ChkSubTax.Checked = False
        SubTaxValidate(ChkSubTax.Checked)
        EnaDis(False)
        Call ToolbarWhenLoad(tbrGeneral)
    End Sub

    Private Sub ChkSubTax_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSubTax.CheckedChanged
        SubTaxValidate(ChkSubTax.Checked)
    End Sub

    ''' <summary>
    ''' Enables the sub tax name and surcharge boxes only when the checkbox is ticked. Unticking
    ''' blanks both, so a save then sends an empty SubTaxName and a SurPer of Val("") = 0.
    ''' </summary>
    Private Sub SubTaxValidate(ByVal blnSubTax As Boolean)
        TxtSubTax.Enabled = blnSubTax
        TxtSurPer.Enabled = blnSubTax
        If blnSubTax Then
           TxtSubTax.Focus()
        ElseIf blnSubTax = False then
           TxtSubTax.Text = ""
           TxtSurPer.Text = ""
        End If
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Dispatches on the button's Tag string, so each Case must match the Tag set on the
        ' toolbar button.
        Select Case e.Button.Tag
            Case "Add"
                Clear()
                EnaDis(True)
                ' EnaDis(True) enables all four boxes, so this call disables the sub tax boxes
                ' again when the checkbox is unticked.
                SubTaxValidate(ChkSubTax.Checked)
                Optype = "New"
                Call ToolbarWhenAdd(tbrGeneral)
            Case "Edit"
                ' Keeps the loaded values and the id in txtTaxName.Tag, so the save sends the
                ' existing TaxId.
                Optype = "Edit"
                EnaDis(True)
                SubTaxValidate(ChkSubTax.Checked)
                Call ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                Call TaxDelete()
            Case "Exit"
                Me.Close()
            Case "Save"
                Call TaxSave()
            Case "Mode"
                ' Answering No leaves the fields, the mode and the toolbar unchanged.
                If MsgBox("Do You Want to Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Call Clear()
                Call EnaDis(False)
                Optype = ""
                Call ToolbarWhenLoad(tbrGeneral)
            Case "Help"
                ' Optype is cleared first because Retrieve returns at once in any other mode. The
                ' fields end up disabled whether or not a record was found.
                Optype = ""
                Call Retrieve()
                Call EnaDis(False)
            Case "Print"
        End Select
    End Sub

    ''' <summary>
    ''' Blanking txtTaxName.Tag makes Val(Tag) = 0, which the rest of the form reads as no record
    ''' loaded.
    ''' </summary>
    Private Sub Clear()
        txtTaxName.Text = ""
        txtTaxName.Tag = ""
        TxtSubTax.Text = ""
        TxtSubTax.Tag = ""
        TxtTaxPer.Text = ""
        TxtSurPer.Text = ""
        TxtSurPer.Tag = ""
        If txtTaxName.Enabled Then txtTaxName.Focus()
    End Sub
    ''' <summary>
    ''' Leaves ChkSubTax alone and enables the sub tax boxes regardless of it, so callers that
    ''' enable the boxes follow with SubTaxValidate.
    ''' </summary>
    Private Sub EnaDis(ByVal Ena As Boolean)
        txtTaxName.Enabled = Ena
        TxtSubTax.Enabled = Ena
        TxtTaxPer.Enabled = Ena
        TxtSurPer.Enabled = Ena
        If txtTaxName.Enabled Then txtTaxName.Focus()
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. It stops at the first failure, shows a message
    ''' and focuses that box. Val turns non-numeric text into 0, so "abc" or "0" fails, while
    ''' "12.5x" passes as 12.5. The sub tax checks run only when the checkbox is ticked.
    ''' </summary>
    Private Function SaveValidation() As Boolean
        Dim objWS As New WovenServ.WovenService
        Dim dsTaxTable As New DataSet
        Dim strMsg, strSaveFlag As String

        SaveValidation = False
        If Trim(txtTaxName.Text) = "" Then
            MsgBox("Please Enter the Tax Name", MsgBoxStyle.Critical, "Tax Master")
            txtTaxName.Focus()
            Exit Function
        End If
        If Val(TxtTaxPer.Text) = 0 Then
            MsgBox("Please Enter the Tax PerCentage", MsgBoxStyle.Critical, "Tax Master")
            TxtTaxPer.Focus()
            Exit Function
        End If
        If ChkSubTax.Checked Then
            If Trim(TxtSubTax.Text) = "" Then
                MsgBox("Please Ente the Sub Tax Name", MsgBoxStyle.Critical, "Tax Master")
                TxtSubTax.Focus()
                Exit Function
            End If
            If Val(TxtSurPer.Text) = 0 Then
                MsgBox("Please Enter the Sub Tax ", MsgBoxStyle.Critical, "Tax Master")
                TxtSurPer.Focus()
                Exit Function
            End If
        End If
        SaveValidation = True

    End Function
    Private Sub TaxSave()
        If SaveValidation() = False Then Exit Sub

        Dim objWS As WovenServ.WovenService
        Dim strFileName As String
        Dim strMsg As String
        Dim xmlDoc As XmlDocument
        Dim dsTaxTable As New DataSet("Tax")
        Try
            Me.Cursor = Cursors.AppStarting
            ' Builds a DataSet named "Tax" that holds a single table, "tblTaxMst", with one row.
            ' This is what GetXMLDoc converts for the service call.
            Dim dtTaxTable As New DataTable("tblTaxMst")

            With dtTaxTable
                .Columns.Add("TaxName", GetType(System.String))
                .Columns.Add("TaxId", GetType(System.Int64))
                .Columns.Add("TaxPer", GetType(System.Double))
                .Columns.Add("SurPer", GetType(System.Double))
                .Columns.Add("SubTaxName", GetType(System.String))
                .Columns.Add("SubType", GetType(System.String))
                .Columns.Add("OpType", GetType(System.String))
            End With
            Dim newRow As DataRow
            newRow = dtTaxTable.NewRow

            newRow("TaxName") = Trim(txtTaxName.Text)
            ' Gives 0 for a new record, because Clear leaves the Tag empty. After Retrieve it
            ' gives the loaded id, for example a Tag of 15 becomes 15.
            newRow("TaxId") = Val(txtTaxName.Tag)
            newRow("TaxPer") = Val(TxtTaxPer.Text)
            newRow("SurPer") = Val(TxtSurPer.Text)
            ' DataRow column lookup ignores case when there is no exact match, so "SubtaxName"
            ' resolves to the SubTaxName column.
            newRow("SubtaxName") = Trim(TxtSubTax.Text)
            ' Retrieve reads "N" back as unticked and any other value as ticked.
            If ChkSubTax.Checked Then
                newRow("SubType") = "Y"
            Else
                newRow("SubType") = "N"
            End If
            newRow("OpType") = trim(Optype)
            dtTaxTable.Rows.Add(newRow)
            dsTaxTable.Tables.Add(dtTaxTable)
            strFileName = CreateFileName("TaxSave")
            objWS = New WovenServ.WovenService
            strMsg = objWS.TaxSave(GetXMLDoc(dsTaxTable))

        Catch exp As Exception
            ' objWS is still Nothing if the failure happened before the service object was
            ' created, hence the check.
            If Not objWS Is Nothing Then objWS.Dispose()
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' On success the form returns to its load state and Optype is cleared. On failure the mode
        ' and the field contents stay, so the user can correct them and save again.
        If strMsg = "" Then
            MsgBox("Records Saved", MsgBoxStyle.Information, Me.Text)
            Call Clear()
            ToolbarWhenLoad(tbrGeneral)
            Call EnaDis(False)
            ChkSubTax.Checked = False
            Call SubTaxValidate(ChkSubTax.Checked)
        Else
            objWS.Dispose()
            MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        objWS.Dispose()
        Optype = ""
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TaxDelete()
        ' DefaultButton2 makes No the default button, so pressing Enter cancels the delete.
        If MsgBox("Are You sure to Delete (Y/N)?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No Then Exit Sub
        Dim objWS As New WovenServ.WovenService
        Dim strMsg As String
        Me.Cursor = Cursors.AppStarting
        Try
            ' Uses the loaded record's id, which is 0 when nothing has been retrieved.
            strMsg = objWS.TaxMstDel(Val(txtTaxName.Tag))
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        If strMsg = "" Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Call Clear()
            ToolbarWhenLoad(tbrGeneral)
        Else
            MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        EnaDis(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F2 to button 0, F3 to 1, F5 to 5, F6 to 2,
    ''' F7 to 9, F8 to 7 and F9 to 4. A key fires its button only while that button is visible, so
    ''' the keys follow the toolbar's current state.
    ''' </summary>
    Private Sub FrmTaxMst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' Wraps the real button in the event args so the handler reads its Tag exactly as it
            ' would on a click.
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then
                Call tbrGeneral_ButtonClick(sender, eventArgs)
            End If
        End If

        If e.KeyCode = Keys.F3 Then
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then
                Call tbrGeneral_ButtonClick(sender, eventArgs)
            End If
        End If

        If e.KeyCode = Keys.F5 Then
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then
                Call tbrGeneral_ButtonClick(sender, eventArgs)
            End If
        End If

        If e.KeyCode = Keys.F6 Then
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then
                Call tbrGeneral_ButtonClick(sender, eventArgs)
            End If
        End If

        If e.KeyCode = Keys.F7 Then
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible Then
                Call tbrGeneral_ButtonClick(sender, eventArgs)
            End If
        End If

        If e.KeyCode = Keys.F8 Then

            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then
                Call tbrGeneral_ButtonClick(sender, eventArgs)
            End If
        End If

        If e.KeyCode = Keys.F9 Then
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then
                Call tbrGeneral_ButtonClick(sender, eventArgs)
            End If
        End If

        If e.KeyCode = Keys.F10 Then
        End If

        If e.KeyCode = Keys.F2 Then

            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then
                Call tbrGeneral_ButtonClick(sender, eventArgs)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only when no mode is active. The current name text is passed to the shared search.
    ''' </summary>
    Private Sub Retrieve()
        If Optype <> "" Then Exit Sub
        Dim clsSearchGBL As New clsGblSearch
        Me.Cursor = Cursors.AppStarting
        Try
            Dim Ctrl As New clsGblSearch.TaxType
            Ctrl = clsSearchGBL.TaxMaster(Trim(txtTaxName.Text))
            If Ctrl.Ret = True Then
                ' The id is stored in the Tag rather than shown, and later becomes the TaxId for
                ' save and the key for delete.
                txtTaxName.Tag = Val(Ctrl.TaxID)
                txtTaxName.Text = Trim(Ctrl.TaxName)
                TxtTaxPer.Text = Val(Ctrl.taxPer)
                ' SubTaxValidate runs before the sub tax boxes are filled, because unticking
                ' clears them.
                If Ctrl.SubType = "N" Then
                    ChkSubTax.Checked = False
                    SubTaxValidate(ChkSubTax.Checked)
                Else
                    ChkSubTax.Checked = True
                    SubTaxValidate(ChkSubTax.Checked)
                    TxtSurPer.Text = Val(Ctrl.SurCharge)
                    TxtSubTax.Text = Trim(Ctrl.SubTaxName)
                End If

            End If
            ' Tests the Tag rather than Ret, so a failed search leaves any earlier record's
            ' toolbar state in effect.
            If Val(txtTaxName.Tag) > 0 Then
                ToolbarWhenEditOrDelete(tbrGeneral)
                ' When Check4Del returns True for this id, toolbar button 2 is hidden, which also
                ' disables its F6 shortcut.
                If Check4Del("MstvTax", Val(txtTaxName.Tag)) Then tbrGeneral.Buttons(2).Visible = False
                Call EnaDis(True)
                Optype = ""
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        clsSearchGBL = Nothing
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub lblTaxName_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        ' Searches only while no record is loaded.
        If Val(txtTaxName.Tag) = 0 Then Call Retrieve()
    End Sub

    Private Sub txtTaxName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaxName.KeyDown
        ' In browse or Edit mode with no record loaded, F2 or Enter starts a search.
        If Optype = "Edit" Or Optype = "" Then
            If Val(txtTaxName.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) Then Call Retrieve()
        End If
        ' While adding or editing, Enter on a non-blank name moves focus on to the percentage box.
        If Optype = "New" Or Optype = "Edit" Then
            If Trim(txtTaxName.Text) <> "" And e.KeyCode = Keys.Enter Then
                If TxtTaxPer.Enabled Then TxtTaxPer.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Erasing the name while adding or editing drops the loaded id, so a later save sends TaxId 0.
    ''' </summary>
    Private Sub txtTaxName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaxName.KeyUp
        If Optype = "New" Or Optype = "Edit" Then
            If Trim(txtTaxName.Text) = "" Then
                txtTaxName.Tag = ""
            End If
        End If
    End Sub

    Private Sub TxtTaxPer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxPer.KeyDown
        If Optype = "New" Or Optype = "Edit" Then
            ' Enter moves on only after a percentage above zero. Focus goes to the sub tax name
            ' box if it is enabled, otherwise to the checkbox.
            If Val(TxtTaxPer.Text) > 0 And e.KeyCode = Keys.Enter Then
                If TxtSubTax.Enabled Then
                    TxtSubTax.Focus()
                Else
                    ChkSubTax.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub TxtSubTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSubTax.KeyDown
        If Optype = "New" Or Optype = "Edit" Then
            ' Enter on a non-blank sub tax name moves focus to the surcharge box.
            If Trim(TxtSubTax.Text) <> "" And e.KeyCode = Keys.Enter Then
                If TxtSurPer.Enabled Then TxtSurPer.Focus()
            End If
        End If
    End Sub

    Private Sub ChkSubTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkSubTax.KeyDown
        ' Enter on the ticked checkbox jumps to the sub tax name box.
        If ChkSubTax.Checked And e.KeyCode = Keys.Enter Then
            If TxtSubTax.Enabled Then TxtSubTax.Focus()
        End If
    End Sub
End Class
