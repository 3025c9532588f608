' Maintains one unit-of-measure master record through a toolbar-driven form. A lookup fills the
' code and description and keeps the record id in txtUOMCode.Tag, then the fields lock until Add
' or Edit. OpType is the shared mode flag: it is empty while browsing and set to "New", "Edit" or
' "Delete" by the toolbar; it gates lookups, travels with every save and is written to history.
' Save sends the fields as XML in a one-row DataTable to the WovenService, while delete sends only
' the id. A blank reply means success, which records history before Init resets the form.
Imports System.Data.SqlClient
Public Class FrmUOMMaster
    ''' <summary>
    ''' Mode flag read by Retrieve, txtUOMCode_KeyUp, rUOMSave and HistorySave; Init sets it back to
    ''' "", which is the only state in which lookups run.
    ''' </summary>
    Dim OpType As String
    Private Sub txtUOMCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMCode.KeyDown
        ' Enter or F2 searches by code, using the default search mode of 1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Retrieve(Trim(txtUOMCode.Text))
        End If
    End Sub

    Private Sub txtUOMDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' Passes 2 as the search mode instead of the default 1, so the lookup is driven by the
            ' description text.
            Retrieve(Trim(txtUOMDesc.Text), 2)
        End If

    End Sub

    Private Sub txtUOMCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMCode.KeyUp
        ' txtUOMCode.Tag holds the UOM id of the loaded record, and save sends it as UOMId.
        ' Clearing the code outside Edit resets it to 0 so the entry is no longer tied to that record.
        If Trim(txtUOMCode.Text).Length = 0 And OpType <> "Edit" Then
            txtUOMCode.Tag = 0
        End If
    End Sub

    Private Sub txtUOMDesc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMDesc.KeyUp

    End Sub

    ''' <summary>
    ''' Retrieve calls this with False so a looked-up record stays read-only until Add or Edit
    ''' enables the fields again.
    ''' </summary>
    Private Sub Ena_Dis(ByVal Ena As Boolean)
        txtUOMCode.Enabled = Ena
        txtUOMDesc.Enabled = Ena
    End Sub

    Private Sub ClearText()
        txtUOMCode.Text = ""
        ' Save reads this tag through Val, so after clearing, the row carries UOMId 0.
        txtUOMCode.Tag = CType(0, Int16)
        txtUOMDesc.Text = ""
        txtUOMDesc.Tag = 0
    End Sub

    ''' <summary>
    ''' Restores the browse state on load, after a successful save or delete, and when Mode is
    ''' confirmed. Clearing the track-changes note here keeps it out of the next history entry.
    ''' </summary>
    Private Sub Init()
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        ClearText()
        OpType = ""
        LabelTrackChanges.Tag = ""

        Ena_Dis(True)
        txtUOMCode.Focus()
    End Sub

    Private Sub Retrieve(ByVal strDefltTxt As String, Optional ByVal IntSearchby As Integer = 1)
        ' While OpType is set (Add, Edit or Delete), Enter, F2 and Help do nothing, so a lookup
        ' cannot overwrite the record being worked on.
        If OpType <> "" Then


        Else
            Dim ObjGblSearch As New clsGblSearch
            Dim Result As clsGblSearch.UOMType

            Try

                ' The trimmed text is the starting filter; Result.Ret is True only when a row was
                ' picked, otherwise the form keeps its contents.
                Result = ObjGblSearch.UOMMasterHelp("", "UOM Master", Trim(strDefltTxt), IntSearchby, "UOMCode")

                If Result.Ret = True Then

                    txtUOMCode.Text = Trim(Result.UOMCode)
                    ' The id is stored trimmed as a string; later reads go through Val, so " 12"
                    ' is stored as "12" and read back as 12.
                    txtUOMCode.Tag = Trim(Result.UOMId)

                    txtUOMDesc.Text = Trim(Result.UOMDesc)

                    ToolbarWhenEditOrDelete(tbrGeneral)
                    Ena_Dis(False)

                    ' When Check4Del returns True for this id, button 2 (also reached by F6) is
                    ' hidden for this record.
                    If Check4Del("MstVUOM", Val(txtUOMCode.Tag)) Then
                        tbrGeneral.Buttons(2).Visible = False
                    End If


                End If

                Result = Nothing
                ObjGblSearch = Nothing

                ' These run whether or not a row was picked, so focus returns to the code box and
                ' button 9 is hidden as Init leaves it.
                txtUOMCode.Focus()
                tbrGeneral.Buttons(9).Visible = False


            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns False unless both fields are filled. The code is checked first, so only one message
    ''' appears at a time. Focus moves only if the box is enabled, since a looked-up record has its
    ''' fields disabled.
    ''' </summary>
    Private Function Valid_To_Save() As Boolean
        If Trim(txtUOMCode.Text) = "" Then
            MsgBox("Please Enter the UOM Code", MsgBoxStyle.Critical, Text)
            If txtUOMCode.Enabled Then txtUOMCode.Focus()
            ShowError(txtUOMCode, "Please Enter the UOM Code")
            Exit Function
        End If
        If Trim(txtUOMDesc.Text) = "" Then
            MsgBox("Please Enter the UOM Desc", MsgBoxStyle.Critical, Text)
            If txtUOMDesc.Enabled Then txtUOMDesc.Focus()
            ShowError(txtUOMDesc, "Please Enter the UOM Desc")
            Exit Function
        End If
        Valid_To_Save = True
    End Function

    Private Sub RUOMDelete()
        ' Answering No leaves OpType as "Delete", so lookups stay blocked until Mode or another
        ' toolbar action changes it.
        If MsgBox("Do You Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub

        Try

            Dim objSave As New WovenServ.WovenService
            Dim strAns As String
            Me.Cursor = Cursors.WaitCursor

            Try
                ' Sends only the id from the tag; with no record loaded, Val gives 0.
                strAns = objSave.rUOMDelete(Val(txtUOMCode.Tag))
                objSave = Nothing
            Catch ex As Exception
                objSave = Nothing
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default

            ' A blank reply means success; any other text is shown as the error, and the form
            ' keeps its state so the user can retry.
            If Trim(strAns) = "" Then
                HistorySave()
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(strAns, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If

            ' Init runs only after HistorySave, because HistorySave reads the code and OpType that
            ' Init clears.
            Init()

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub rUOMSave()
        ' Invalid input stops here before the cursor changes or any table is built.
        If Not Valid_To_Save() Then Exit Sub

        Dim dsTemp As New DataSet("UOM")
        Dim objSave As New WovenServ.WovenService
        Dim strRes As String
        Dim dtabMst As DataTable
        Me.Cursor = Cursors.WaitCursor

        Try
            dtabMst = New DataTable("tblUOMMst")
            With dtabMst
                ' Column names and types shape the XML the service receives, so renaming one
                ' changes the payload.
                .Columns.Add("UOMId", System.Type.GetType("System.Int64"))
                .Columns.Add("UOMCode", System.Type.GetType("System.String"))
                .Columns.Add("UOMDesc", System.Type.GetType("System.String"))
                .Columns.Add("OpType", System.Type.GetType("System.String"))
            End With

            Dim drowAddress As DataRow

            drowAddress = dtabMst.NewRow
            drowAddress.Item("UOMId") = Val(txtUOMCode.Tag)
            drowAddress.Item("UOMCode") = Trim(txtUOMCode.Text)
            drowAddress.Item("UOMDesc") = Trim(txtUOMDesc.Text)
            ' The mode goes in the row so the same call handles a new record and an edit of the
            ' loaded id.
            drowAddress.Item("OpType") = OpType
            dtabMst.Rows.Add(drowAddress)

            dsTemp.Tables.Add(dtabMst)

            Dim strFName As String
            strFName = CreateFileName("UOMmstSave")

            objSave = New WovenServ.WovenService

            Try
                ' A failure in the service call restores the cursor and shows the message without
                ' clearing the form, so the user's input is kept.
                strRes = objSave.rUOMSave(GetXMLDoc(dsTemp))
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default

            ' A blank reply means success: history is written while the fields and OpType are
            ' still filled, and only then does Init reset them.
            If Trim(strRes) = "" Then
                Me.Cursor = Cursors.Default
                HistorySave()
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            Else
                MsgBox(strRes, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If

            objSave.Dispose()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1→0, F3→1, F5→5, F6→2, F7→9, F8→7, F9→4,
    ''' and F2→8. A key fires only when its button is visible, so hidden actions cannot be reached
    ''' from the keyboard.
    ''' </summary>
    Private Sub FrmUOMMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim btnArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                tbrGeneral_ButtonClick(sender, btnArgs)
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            Dim btnArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                tbrGeneral_ButtonClick(sender, btnArgs)
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            Dim btnArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then
                tbrGeneral_ButtonClick(sender, btnArgs)
            End If
        End If
        If e.KeyCode = Keys.F6 Then
            Dim btnArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then
                tbrGeneral_ButtonClick(sender, btnArgs)
            End If
        End If

        If e.KeyCode = Keys.F7 Then
            Dim btnArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then
                tbrGeneral_ButtonClick(sender, btnArgs)
            End If
        End If
        If e.KeyCode = Keys.F8 Then
            Dim btnArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then
                tbrGeneral_ButtonClick(sender, btnArgs)
            End If
        End If
        If e.KeyCode = Keys.F9 Then
            Dim btnArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then
                tbrGeneral_ButtonClick(sender, btnArgs)
            End If
        End If
        If e.KeyCode = Keys.F10 Then

        End If
        ' F2 inside either text box already runs a lookup through that box's own handler, so the
        ' form-level F2 is skipped there to avoid a second action.
        If e.KeyCode = Keys.F2 And Not (txtUOMCode.Focused Or txtUOMDesc.Focused) Then
            Dim btnArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then
                tbrGeneral_ButtonClick(sender, btnArgs)
            End If
        End If

    End Sub

    Private Sub FrmUOMMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Dispatches on the button's Tag text, not its position, so the index mapping above must
        ' match the tags set on the toolbar.
        Select Case e.Button.Tag
            Case "Add"
                ' Add clears both fields and resets the id tag to 0 before entry starts.
                ClearText()
                Ena_Dis(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                If txtUOMCode.Enabled Then txtUOMCode.Focus()
            Case "Edit"
                ' Edit keeps the loaded values and id. KeyUp leaves the tag alone in this mode, so
                ' blanking the code does not detach the record.
                OpType = "Edit"
                Ena_Dis(True)
                ToolbarWhenAdd(tbrGeneral)
                If txtUOMCode.Enabled Then txtUOMCode.Focus()
            Case "Delete"
                ' OpType is set first so HistorySave logs the transaction as "Delete".
                OpType = "Delete"
                RUOMDelete()
            Case "Exit"
                Call Me.Close()
            Case "Save"
                rUOMSave()
            Case "Mode"
                ' Yes discards unsaved input by returning to the browse state through Init.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    Init()
                End If
            Case "Help"
                ' Same lookup as Enter in the code box; it is ignored unless OpType is empty.
                Retrieve(Trim(txtUOMCode.Text))
            Case "Print"

        End Select
    End Sub

    ''' <summary>
    ''' Clears any error marker set by ShowError during validation once the user leaves the box.
    ''' </summary>
    Private Sub txtUOMCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUOMCode.LostFocus
        DisposeError()
    End Sub

    Private Sub txtUOMDesc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUOMDesc.LostFocus
        DisposeError()
    End Sub

    Private Sub txtUOMDesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUOMDesc.TextChanged

    End Sub

    Private Sub txtUOMCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUOMCode.TextChanged

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub lblUOMCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUOMCode.Click
        ' Clicking the label acts like F2 in the code box and opens the code lookup.
        Dim KeyEventArgs As New KeyEventArgs(Keys.F2)
        Call txtUOMCode_KeyDown(sender, KeyEventArgs)
    End Sub

    Private Sub lblUomDesc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUomDesc.Click

    End Sub
    ''' <summary>
    ''' The Common history fields must be filled before SaveHistory is called. The note is cut to
    ''' 200 characters, so a 250-character entry keeps its first 200.
    ''' </summary>
    Private Sub HistorySave()
        Common.History_Form_Id = 7
        Common.History_Transaction_Comments = "UOM Code : " & Trim(txtUOMCode.Text)
        Common.History_Transaction_Type = OpType
        Common.History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        Common.SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' The note lives in the label's Tag until Init clears it; cancelling the InputBox stores
        ' an empty string.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub
End Class
