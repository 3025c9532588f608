''' <summary>
''' Maintains unit-of-measure conversion records, each made of a base unit, a target unit, an
''' operator symbol and a numeric value. Toolbar clicks and function keys both reach
''' tbrGeneral_ButtonClick, which switches on the button Tag and keeps the mode in OpType: empty
''' when viewing, "New" or "Edit". Unit ids come from lookup dialogs and are held in the text boxes'
''' Tag properties. After a retrieval, the converter record id sits in lblBaseUOM.Tag. Saving packs
''' one row into a DataSet and sends it as XML to a web service; both save and delete write a
''' history entry before Init resets the form.
''' </summary>
Public Class FrmUOMConvert
    ''' <summary>
    ''' Mode string read by the lookups, the save row and the history entry. It is empty after Init,
    ''' "New" after Add and "Edit" after Edit, and it is set to "Delete" just before the delete
    ''' history is written.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' Turns the four input controls on or off together. Retrieve turns them off, so a loaded
    ''' record stays read-only until Edit or Add.
    ''' </summary>
    Private Sub Ena_Dis(ByVal Ena As Boolean)
        TxtBaseUOM.Enabled = Ena
        txtTargetUOM.Enabled = Ena
        txtValue.Enabled = Ena
        CmbSymbol.Enabled = Ena

    End Sub

    ''' <summary>
    ''' Sets the id Tags to 0, which Valid_To_Save treats as no unit chosen. Setting SelectedIndex
    ''' to 0 needs CmbSymbol to hold at least one item.
    ''' </summary>
    Private Sub ClearText()
        TxtBaseUOM.Text = ""
        TxtBaseUOM.Tag = 0
        txtTargetUOM.Text = ""
        txtTargetUOM.Tag = 0
        txtValue.Text = ""
        CmbSymbol.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Returns the form to view mode with an empty OpType, cleared fields and no track-changes
    ''' note, and applies the toolbar layout from modCommon.ToolbarWhenLoad with button 9 then
    ''' hidden. It runs on load, after a successful save or delete, and on Mode.
    ''' </summary>
    Private Sub Init()
        Call modCommon.ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Call ClearText()
        OpType = ""
        LabelTrackChanges.Tag = ""
        Call Ena_Dis(True)
        TxtBaseUOM.Focus()

    End Sub

    Private Sub Retrieve()
        ' Runs only in view mode, so the record lookup cannot overwrite fields that are being
        ' added or edited.
        If OpType <> "" Then Exit Sub
        Dim ObjGblSearch As New clsGblSearch, RetObjGblSearch As New clsGblSearch.UOMConvType
        Try
            RetObjGblSearch = ObjGblSearch.UOMConverterHelp("", "UOM Converter Master", "", 2)
            ' Acts only when the user picks a record. The ids pass through Val, so a missing id
            ' becomes 0, and the fields are then filled, locked and given the edit-or-delete
            ' toolbar layout.
            If RetObjGblSearch.Ret = True Then
                ' This converter id is what save and delete later send to the service.
                lblBaseUOM.Tag = Val(RetObjGblSearch.UOMConverterId)
                TxtBaseUOM.Text = Trim(RetObjGblSearch.BaseUOM)
                TxtBaseUOM.Tag = Val(RetObjGblSearch.Base_UOMID)
                txtTargetUOM.Text = Trim(RetObjGblSearch.TargetUOM)
                txtTargetUOM.Tag = Val(RetObjGblSearch.Target_UOMId)
                txtValue.Text = Val(RetObjGblSearch.ToConvertValue)
                CmbSymbol.Text = Trim(RetObjGblSearch.ToConvertOpr)
                Call modCommon.ToolbarWhenEditOrDelete(tbrGeneral)
                Call Ena_Dis(False)
            End If
            RetObjGblSearch = Nothing
            ObjGblSearch = Nothing
            TxtBaseUOM.Focus()
            ' Hidden again after the toolbar layout change made above.
            tbrGeneral.Buttons(9).Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the fields in screen order and stops at the first failure. It shows a message, moves
    ''' focus only when the control is enabled, and marks the control through modCommon.ShowError.
    ''' For example, "12abc" passes the empty check but fails IsNumeric, whereas Val alone would
    ''' have read it as 12.
    ''' </summary>
    Private Function Valid_To_Save() As Boolean
        If Trim(TxtBaseUOM.Text) = "" Or Val(TxtBaseUOM.Tag) = 0 Then
            MsgBox("Please Select the BaseUOM ", MsgBoxStyle.Critical, Me.Text)
            If TxtBaseUOM.Enabled = True Then TxtBaseUOM.Focus()
            Call modCommon.ShowError(TxtBaseUOM, "Please Select the BaseUOM")
            Exit Function
        ElseIf Trim(txtTargetUOM.Text) = "" Or Val(txtTargetUOM.Tag) = 0 Then
            MsgBox("Please Select the TargetUOM", MsgBoxStyle.Critical, Me.Text)
            If txtTargetUOM.Enabled = True Then txtTargetUOM.Focus()
            Call modCommon.ShowError(txtTargetUOM, "Please Select the TargetUOM")
            Exit Function
        ElseIf Trim(txtValue.Text) = "" Then
            MsgBox("Please Enter the Value", MsgBoxStyle.Critical, Me.Text)
            If txtValue.Enabled = True Then txtValue.Focus()
            Call modCommon.ShowError(txtValue, "Please Enter the VAlue Desc")
            Exit Function
        ElseIf Not IsNumeric(Trim(txtValue.Text)) Then
            MsgBox("Please Enter a Numeric Value", MsgBoxStyle.Critical, Me.Text)
            If txtValue.Enabled = True Then txtValue.Focus()
            Call modCommon.ShowError(txtValue, "Please Enter a Numeric Value")
            Exit Function
        End If
        ' Each early Exit Function above leaves the result at the Boolean default, False. Both the
        ' unit text and the id in its Tag are checked here.
        Valid_To_Save = True


    End Function

    ''' <summary>
    ''' Asks for confirmation, then sends the converter id from lblBaseUOM.Tag to the service. An
    ''' empty returned string means success; any other text is shown as the error.
    ''' </summary>
    Private Sub RUOMDelete()
        If MsgBox("Do You Want to Delete ? ", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
        Dim objWservice As New WovenServ.WovenService, ErrDesc As String
        Me.Cursor = Cursors.WaitCursor
        Try
            ErrDesc = objWservice.rUOMConvDelete(CInt(Val(lblBaseUOM.Tag)))
            objWservice = Nothing
        Catch ex As Exception
            objWservice = Nothing
            ' The cursor is restored on this exception path as well as after a normal return.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        If Trim(ErrDesc) = "" Then
            ' OpType is set to Delete so HistorySave records that transaction type; Init clears it
            ' again right after.
            OpType = "Delete"
            Call HistorySave()
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(ErrDesc, MsgBoxStyle.Critical, Me.Text)
            ' On a service error the form keeps its state, so the user can try again.
            Exit Sub
        End If
        Call Init()
    End Sub

    ''' <summary>
    ''' Builds a one-row table named tblUOMConvertMst with fixed column names and types, serialises
    ''' it with modCommon.GetXMLDoc and sends it to the service. Success writes history and resets
    ''' the form; an error text leaves the form as it is.
    ''' </summary>
    Private Sub rUOMConvSave()
        If Valid_To_Save() = False Then Exit Sub
        Dim objDs As New DataSet("UOM"), dRow As DataRow
        Dim objWService As New WovenServ.WovenService, ErrDesc As String, RetFileName As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt As New DataTable("tblUOMConvertMst")
            With dt
                Call .Columns.Add("UOMConverterId", Type.GetType("System.Int64"))
                Call .Columns.Add("Base_UOMID", Type.GetType("System.Int64"))
                Call .Columns.Add("Target_UOMId", Type.GetType("System.Int64"))
                Call .Columns.Add("ToConvertOpr", Type.GetType("System.String"))
                Call .Columns.Add("ToConvertValue", Type.GetType("System.Double"))
                Call .Columns.Add("OpType", Type.GetType("System.String"))
            End With
            dRow = dt.NewRow
            ' Each Tag is read through Val, so an empty or non-numeric Tag becomes 0.
            dRow("UOMConverterId") = Val(lblBaseUOM.Tag)
            dRow("Base_UOMID") = Val(TxtBaseUOM.Tag)
            dRow("Target_UOMId") = Val(txtTargetUOM.Tag)
            dRow("ToConvertOpr") = Trim(CmbSymbol.Text)
            ' Val turns "2.5" into 2.5 for the Double column. Valid_To_Save has already required a
            ' numeric value here.
            dRow("ToConvertValue") = Val(txtValue.Text)
            dRow("OpType") = OpType
            dt.Rows.Add(dRow)
            objDs.Tables.Add(dt)
            RetFileName = modCommon.CreateFileName("UOMmstSave")
            objWService = New WovenServ.WovenService()

            Try
                ' A service exception is reported here with the cursor reset. Exceptions raised
                ' while building the table fall through to the outer handler instead.
                ErrDesc = objWService.rUOMConvSave(modCommon.GetXMLDoc(objDs))
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default
            If Trim(ErrDesc) = "" Then
                Me.Cursor = Cursors.Default
                ' HistorySave runs before Init, so it still sees the base unit text and the
                ' current OpType.
                Call HistorySave()
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Call Init()
            Else
                MsgBox(ErrDesc, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            objWService.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1 to 0, F3 to 1, F5 to 5, F6 to 2, F7 to 9,
    ''' F8 to 7, F9 to 4 and F2 to 8. The click handler fires only when that button is visible, so
    ''' the keys follow the buttons shown for the current mode.
    ''' </summary>
    Private Sub FrmUOMConvert_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim tbtn As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then Call tbrGeneral_ButtonClick(sender, tbtn)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim tbtn As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then Call tbrGeneral_ButtonClick(sender, tbtn)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim tbtn As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then Call tbrGeneral_ButtonClick(sender, tbtn)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim tbtn As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then Call tbrGeneral_ButtonClick(sender, tbtn)
        End If
        If e.KeyCode = Keys.F7 Then
            Dim tbtn As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then Call tbrGeneral_ButtonClick(sender, tbtn)
        End If
        If e.KeyCode = Keys.F8 Then
            Dim tbtn As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then Call tbrGeneral_ButtonClick(sender, tbtn)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim tbtn As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then Call tbrGeneral_ButtonClick(sender, tbtn)
        End If
        If e.KeyCode = Keys.F10 Then
        End If
        If e.KeyCode = Keys.F2 Then
            Dim tbtn As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then Call tbrGeneral_ButtonClick(sender, tbtn)
        End If
    End Sub

    Private Sub FrmUOMConvert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Dispatches on the button Tag, not on its index, which is why the key handler can pass
        ' any button.
        Select Case e.Button.Tag
            Case "Add"
                Call ClearText()
                Call Ena_Dis(True)

                ' Setting New is what enables the unit lookups and makes edits to the unit text
                ' clear the stored ids.
                OpType = "New"
                Call modCommon.ToolbarWhenAdd(tbrGeneral)
                If TxtBaseUOM.Enabled = True Then TxtBaseUOM.Focus()
            Case "Edit"
                ' In Edit mode the unit lookups exit early, so the base and target ids from the
                ' retrieved record stay in the Tags.
                OpType = "Edit"
                Call Ena_Dis(True)
                Call modCommon.ToolbarWhenAdd(tbrGeneral)
                If TxtBaseUOM.Enabled = True Then TxtBaseUOM.Focus()
            Case "Delete"
                Call RUOMDelete()
            Case "Exit"
                Me.Close()
            Case "Save"
                Call rUOMConvSave()
            Case "Mode"
                ' Discards any unsaved input after confirmation by reinitialising the form.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Call Init()
            Case "Help"
                Call Retrieve()
            Case "Print"
        End Select
    End Sub


    ''' <summary>
    ''' Opens the UOM Master lookup, seeded with the typed text. On a pick it stores the code as
    ''' text and the id in Tag, then moves focus to the target box. It does nothing outside New
    ''' mode.
    ''' </summary>
    Private Sub BaseUOMHelp(ByVal strDeflt As String, Optional ByVal IntSearchby As Integer = 1)
        If OpType = "New" Then
            Dim oSearch As New clsGblSearch, strFieldName As String, oRetSearch As New clsGblSearch.UOMType
            strFieldName = ""
            Try
                oRetSearch = oSearch.UOMMasterHelp(strFieldName, "UOM Master", Trim(strDeflt), IntSearchby, "Base UOM")
                If oRetSearch.Ret = True Then
                    ' Text is set before Tag because the TextChanged handler zeroes Tag in New
                    ' mode. Reversing these two lines would lose the chosen id.
                    TxtBaseUOM.Text = Trim(oRetSearch.UOMCode)
                    TxtBaseUOM.Tag = Trim(oRetSearch.UOMId)
                    txtTargetUOM.Focus()
                End If
                oRetSearch = Nothing
                oSearch = Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Works like BaseUOMHelp, but the search mode is fixed at 1 and focus moves on to the value
    ''' box.
    ''' </summary>
    Private Sub TargetUOMHelp()
        If Trim(OpType) <> "New" Then Exit Sub
        Dim oSearch As New clsGblSearch, strFieldName As String, oRetSearch As New clsGblSearch.UOMType
        strFieldName = ""
        Try
            oRetSearch = oSearch.UOMMasterHelp(strFieldName, "UOM Master", Trim(txtTargetUOM.Text), 1, "Target UOM")
            If oRetSearch.Ret = True Then
                ' Same ordering rule as the base lookup: set the text first, then the Tag, so
                ' TextChanged does not wipe the id.
                txtTargetUOM.Text = Trim(oRetSearch.UOMCode)
                txtTargetUOM.Tag = Trim(oRetSearch.UOMId)
                txtValue.Focus()
            End If
            oRetSearch = Nothing
            oSearch = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub


    ''' <summary>
    ''' Clicking the label acts like pressing F2 in the box, which opens the same lookup.
    ''' </summary>
    Private Sub lblBaseUOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBaseUOM.Click
        Dim ee As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TxtBaseUOM_KeyDown(sender, ee)
    End Sub

    Private Sub lblTargetUOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTargetUOM.Click
        Dim ee As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtTargetUOM_KeyDown(sender, ee)
    End Sub

    Private Sub TxtBaseUOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBaseUOM.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call BaseUOMHelp(Trim(TxtBaseUOM.Text))
        End If
    End Sub


    Private Sub txtTargetUOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTargetUOM.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call TargetUOMHelp()
        End If

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
    End Sub

    Private Sub TxtBaseUOM_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBaseUOM.KeyUp
    End Sub

    Private Sub TxtBaseUOM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBaseUOM.TextChanged
        ' Clearing the box, or typing in it in New mode, drops the stale unit id; the target box
        ' does the same.
        If Trim(TxtBaseUOM.Text) = "" Or OpType = "New" Then
            TxtBaseUOM.Tag = 0
        End If
    End Sub

    Private Sub txtTargetUOM_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTargetUOM.KeyUp
        ' Clears the target id once a keystroke leaves the box empty; the TextChanged handler
        ' below covers New mode.
        If Trim(txtTargetUOM.Text) = "" Then txtTargetUOM.Tag = 0
    End Sub

    Private Sub txtTargetUOM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTargetUOM.TextChanged
        If OpType = "New" Then txtTargetUOM.Tag = 0
    End Sub


#Region " Common Save and Search function"
    ''' <summary>
    ''' Fills the shared Common history fields and then calls Common.SaveHistory, with form id 14.
    ''' The note is cut to its first 200 characters, so a 250-character note keeps only characters 1
    ''' to 200.
    ''' </summary>
    Private Sub HistorySave()
        Common.History_Form_Id = 14
        Common.History_Transaction_Comments = "Base UOM : " & Trim(TxtBaseUOM.Text)
        Common.History_Transaction_Type = OpType
        Common.History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
        Common.SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' The note stays in the Tag until HistorySave reads it, and Init clears it. Cancelling the
        ' InputBox returns an empty string, which clears any earlier note.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", "")
    End Sub
#End Region

End Class
