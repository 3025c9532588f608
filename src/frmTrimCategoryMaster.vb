''' <summary>
''' A Windows Forms screen for maintaining category records, where one text box holds the
''' description and its Tag holds the record id. The OpType field sets the mode: empty means browse
''' and lookup, "New" or "Edit" means the box is open for input, and "Delete" is set only while a
''' delete runs. Toolbar clicks and mapped function keys all go through tbrGeneral_ButtonClick. From
''' there, Retrieve looks a record up through clsGblSearch, rUOMSave sends a one-row DataSet as XML
''' to the WovenService, and RUOMDelete removes the loaded id. After a successful save or delete,
''' Init resets the form to browse mode.
''' </summary>
Public Class FrmTrimCategoryMaster
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds "", "New", "Edit" or "Delete"; Retrieve only runs when it is empty, and rUOMSave sends
    ''' it to the service in the OpType column.
    ''' </summary>
    Dim OpType As String
    Private Sub txtUOMCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    ''' <summary>
    ''' Return or F2 starts a lookup with the typed text as the default, but Retrieve ignores it
    ''' unless the form is in browse mode.
    ''' </summary>
    Private Sub txtUOMDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCategory.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Retrieve(Trim(txtCategory.Text), 1)
        End If
    End Sub
    Private Sub txtUOMCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Private Sub txtUOMDesc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCategory.KeyUp
    End Sub
    Private Sub Ena_Dis(ByVal Ena As Boolean)
        txtCategory.Enabled = Ena
    End Sub
    Private Sub ClearText()
        txtCategory.Text = ""
        ' A Tag of 0 means no record is loaded; rUOMSave sends Val(Tag) as CatId, so a new record
        ' goes out with CatId 0.
        txtCategory.Tag = 0
    End Sub
    Private Sub Init()
        ToolbarWhenLoad(tbrGeneral)
        ' F7 maps to button 9 and only fires when it is visible, so hiding it here also disables
        ' that key.
        tbrGeneral.Buttons(9).Visible = False
        ClearText()
        OpType = ""
        ' Cleared so text entered through the label click does not carry over into the next
        ' record.
        LabelTrackChanges.Tag = ""
        Ena_Dis(True)
    End Sub
    Private Sub Retrieve(ByVal strDefltTxt As String, Optional ByVal IntSearchby As Integer = 1)
        ' Lookups are blocked while adding or editing, so Return, F2 or Help cannot overwrite text
        ' being typed.
        If OpType = "" Then
            Dim ObjMstHelp As New clsGblSearch
            Dim RetVal As clsGblSearch.CatType
            Try
                ' The trimmed text is passed as the default search value and IntSearchby as the
                ' search mode; RetVal.Ret is True only when a row was picked.
                RetVal = ObjMstHelp.CategoryMasterHelp("", "Category", Trim(strDefltTxt), IntSearchby, "CatDesc")
                If RetVal.Ret = True Then
                    ' The id goes to Tag and the description to Text, and the box is then locked,
                    ' so the user must choose Edit to change it.
                    txtCategory.Tag = Trim(RetVal.CatId)
                    txtCategory.Text = Trim(RetVal.CatDesc)
                    ToolbarWhenEditOrDelete(tbrGeneral)
                    Ena_Dis(False)
                    ' When Check4Del returns True for this id, button 2 is hidden; F6 maps to
                    ' button 2 and checks visibility, so neither a click nor the key can reach it.
                    If Check4Del("MstVUOM", Val(txtCategory.Tag)) = True Then tbrGeneral.Buttons(2).Visible = False
                End If
                RetVal = Nothing
                ObjMstHelp = Nothing
                ' Runs whether or not a record was chosen.
                txtCategory.Focus()
                tbrGeneral.Buttons(9).Visible = False
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' A blank or all-space description, for example "   ", trims to "" and fails; Exit Function
    ''' then returns the default False.
    ''' </summary>
    Private Function Valid_To_Save() As Boolean
        If Trim(txtCategory.Text) = "" Then
            MsgBox("Please Enter the Category Desc", MsgBoxStyle.Critical, Me.Text)
            If txtCategory.Enabled = True Then txtCategory.Focus()
            ShowError(txtCategory, "Please Enter the UOM Desc")
            Exit Function
        End If
        Return True
    End Function
    ''' <summary>
    ''' Asks for confirmation, then calls rCatDelete with the id; an empty reply means success, and
    ''' any other reply is shown as the error while the form stays unchanged.
    ''' </summary>
    Private Sub RUOMDelete()
        If MsgBox("Do You Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        Try
            Dim clsCatDll As New Target.WovenServ.WovenService
            Dim RetStr As String
            Me.Cursor = Cursors.WaitCursor
            Try
                ' With nothing loaded the Tag is 0, so Val gives 0.
                RetStr = clsCatDll.rCatDelete(Val(txtCategory.Tag))
                clsCatDll = Nothing
            Catch ex As Exception
                clsCatDll = Nothing
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default
            If Trim(RetStr) = "" Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(RetStr, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            ' Init is reached only after a successful delete.
            Init()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub rUOMSave()
        If Valid_To_Save() = False Then Exit Sub
        Dim ds As New DataSet("UOM")
        Dim clsCat As New Target.WovenServ.WovenService
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim dTblCat As DataTable = New DataTable("tblCatMst")
            With dTblCat
                .Columns.Add("CatId", Type.GetType("System.Int64"))
                .Columns.Add("CatDesc", Type.GetType("System.String"))
                .Columns.Add("OpType", Type.GetType("System.String"))
            End With
            Dim drCategory As DataRow = dTblCat.NewRow
            ' The value is 0 after Add, or the retrieved id after Edit; for example, a Tag of "15"
            ' gives 15.
            drCategory("CatId") = Val(txtCategory.Tag)
            drCategory("CatDesc") = Trim(txtCategory.Text)
            drCategory("OpType") = OpType
            dTblCat.Rows.Add(drCategory)
            ds.Tables.Add(dTblCat)
            Dim strFile As String = CreateFileName("CatMstSave")
            Dim RetStr As String
            ' The first service instance is disposed and replaced before the call, and the Finally
            ' block disposes the replacement.
            clsCat.Dispose()
            clsCat = New Target.WovenServ.WovenService
            Try
                ' GetXMLDoc serializes the one-table DataSet; an empty or blank reply means saved,
                ' and anything else is the error text.
                RetStr = clsCat.rCatSave(GetXMLDoc(ds))
            Catch ex As Exception
                ' The cursor is restored here because Exit Sub skips the reset below; Finally
                ' still disposes the service.
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default
            If Trim(RetStr) = "" Then
                Me.Cursor = Cursors.Default
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            Else
                MsgBox(RetStr, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        Finally
            clsCat.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Keys map to toolbar buttons by index: F1 to 0, F3 to 1, F5 to 5, F6 to 2, F7 to 9, F8 to 7,
    ''' F9 to 4 and F2 to 8. A key only acts when its button is visible, so the toolbar helpers gate
    ''' the keys as well.
    ''' </summary>
    Private Sub FrmUOMMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, ev)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, ev)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, ev)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(sender, ev)
        End If
        If e.KeyCode = Keys.F7 Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then tbrGeneral_ButtonClick(sender, ev)
        End If
        If e.KeyCode = Keys.F8 Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then tbrGeneral_ButtonClick(sender, ev)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(sender, ev)
        End If
        If e.KeyCode = Keys.F10 Then
        End If
        If e.KeyCode = Keys.F2 Then
            Dim ev As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then tbrGeneral_ButtonClick(sender, ev)
        End If
    End Sub

    Private Sub FrmUOMMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Dispatches on the button's Tag string; "Print" and any unmatched tag do nothing.
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Ena_Dis(True)
                ' ClearText has already reset Tag to 0, so a save then sends CatId 0 with OpType
                ' "New".
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                If txtCategory.Enabled = True Then
                    txtCategory.Focus()
                End If
            Case "Edit"
                ' Keeps the id and text loaded by Retrieve, so the save sends the existing CatId.
                OpType = "Edit"
                Ena_Dis(True)
                ToolbarWhenAdd(tbrGeneral)
                If txtCategory.Enabled = True Then
                    txtCategory.Focus()
                End If
            Case "Delete"
                OpType = "Delete"
                RUOMDelete()
                ' Reset to browse mode whether the delete was cancelled, failed or succeeded.
                OpType = ""
            Case "Exit"
                Me.Close()
            Case "Save"
                rUOMSave()
            Case "Mode"
                ' Discards the edits only after confirmation, by returning the form to browse mode
                ' through Init.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()
            Case "Help"
                Retrieve(Trim(txtCategory.Text), 1)
            Case "Print"
        End Select
    End Sub

    Private Sub txtUOMCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        DisposeError()
    End Sub

    Private Sub txtUOMDesc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCategory.LostFocus
        ' Removes the error marker that ShowError placed when validation failed.
        DisposeError()
    End Sub

    Private Sub txtUOMDesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCategory.TextChanged
    End Sub

    Private Sub txtUOMCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub lblUOMCode_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim kp As New KeyEventArgs(Keys.F2)
        txtUOMCode_KeyDown(sender, kp)
    End Sub

    Private Sub lblUomDesc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUomDesc.Click

    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' InputBox returns an empty string on Cancel, so cancelling clears any text entered
        ' earlier.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub
End Class
