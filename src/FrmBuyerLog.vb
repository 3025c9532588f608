''' <summary>
''' Assigns buyers to a user and rolls those assignments back, using a check-box list filled from
''' the WovenService buyer lookup. Choosing a user through UserHelp stores the user id in
''' txtUserName.Tag and calls ReadRecords. ReadRecords loads UserDs and adds one list item per buyer
''' row, with the row's index as the item text. ChangeItems and LoadListView use that index to move
''' check state between the list and gblDs, which refers to the same DataSet as UserDs. Toolbar
''' buttons and function keys all go through tbrGeneral_ButtonClick, which sets OpType before
''' SaveData sends the checked buyers and HistorySave records the change. Print writes an HTML
''' report for the chosen user, or for all users when none is chosen, and opens it in frmReports.
''' </summary>
Public Class frmBuyerlog

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Operation passed to the service and to history: empty after init, then "Save" or "Delete" as
    ''' set by tbrGeneral_ButtonClick just before SaveData runs. SaveData and HistorySave both read
    ''' it, so it must be set first.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' Buyer rows for the selected user as returned by ReadRecords. Every list item's text is an
    ''' index into Tables(0) of this set, so the list and this table must be rebuilt together.
    ''' </summary>
    Dim UserDs As New DataSet
    Private Sub frmBuyerlog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All setup is in init so the Mode button can return the form to the same starting state.
        init()
    End Sub
    ''' <summary>
    ''' Resets the form to its no-user state: clears OpType and the track-changes note, applies the
    ''' load-time toolbar layout, then empties the list and rebuilds its fixed columns.
    ''' </summary>
    Private Sub init()
        OpType = ""
        LabelTrackChanges.Tag = ""
        ToolbarWhenLoad(Me.tbrGeneral)
        With tbrGeneral
            ' Buttons 0 to 2 are hidden only when their Tag is non-empty; an untagged button keeps
            ' whatever visibility ToolbarWhenLoad gave it.
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = False
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False
            End If
            tbrGeneral.Buttons(9).Visible = True
        End With
        txtUserName.Focus()
        ' Clear runs before AddListViewColumn because LStBuyer.Clear removes the columns as well
        ' as the items, so the fixed layout must be added afterwards.
        Clear()
        AddListViewColumn()
    End Sub
    ''' <summary>
    ''' Forgets the selected user (text and id in Tag) and unticks both check boxes. ListView.Clear
    ''' also drops every column, so callers add columns again afterwards.
    ''' </summary>
    Private Sub Clear()
        txtUserName.Text = ""
        txtUserName.Tag = ""
        chkSelect.Checked = False
        chkView.Checked = False
        LStBuyer.Clear()
        LStBuyer.Items.Clear()
    End Sub
    ''' <summary>
    ''' Returns True only when a user id is set and at least one list item is checked. Otherwise it
    ''' shows a message and returns False, so SaveData sends nothing.
    ''' </summary>
    Private Function Valid_ToSave() As Boolean
        Dim Ctrl As Control
        Dim Sts, strMsg As String
        Dim VRet As Boolean = False
        Dim I, J As Integer
        Dim Checkflag As Boolean
        ' Val of the empty Tag set by Clear gives 0, so a user typed but not chosen through
        ' UserHelp counts as no user.
        If Val(txtUserName.Tag) = 0 Then
            MsgBox("Please Select the User ", MsgBoxStyle.Critical, Me.Text)
            Sts = "Please Select the User "
            ShowError(txtUserName, Sts)
            txtUserName.Focus()
        Else
            ' Any single checked item is enough; the loop does not stop early, it just raises the
            ' flag.
            For I = 0 To Me.LStBuyer.Items.Count - 1
                If Me.LStBuyer.Items(I).Checked Then
                    Checkflag = True 'Buyer Checked
                End If
            Next
            If Not Checkflag Then 'No buyer checked
                MsgBox("Please Select Atleast One Buyer...", MsgBoxStyle.Critical, Me.Text)
            Else
                VRet = True
            End If
        End If
        Return VRet
    End Function
    ''' <summary>
    ''' Sends the checked buyers for the chosen user to BuyerLogSave as XML. It first sends every
    ''' checked buyer with OpType "Delete". For any other OpType it then sends the same buyers again
    ''' with that OpType. Example: items 0 and 2 checked gives rows with SLNO 1 and 2, first as
    ''' "Delete", then as "Save".
    ''' </summary>
    Private Sub SaveData()
        If Not Valid_ToSave() Then
            Exit Sub
        End If
        Dim ds As DataSet
        Dim dt As DataTable
        Dim dr As DataRow
        ds = New DataSet("LogMst")
        Dim objService As New WovenServ.WovenService
        Dim xmldoc As Xml.XmlDocument
        Dim xmlSavedoc As String
        Dim I, J As Integer
        Dim SlNo As Long
        Dim strFile As String
        Dim objWriter As WovenServ.WovenService
        Dim xmlstr As String
        Dim ErrMsg As String
        Me.Cursor = Cursors.WaitCursor
        ' The table and column names form the XML that GetXMLDoc hands to the service, so they
        ' must match what BuyerLogSave reads.
        dt = New DataTable("LogSave")
        With dt
            .Columns.Add("BuyerID", Type.GetType("System.Int32"))
            .Columns.Add("UserID", Type.GetType("System.Int32"))
            .Columns.Add("SLNO", Type.GetType("System.Int32"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        SlNo = 0
        ' List item J is read together with the row of UserDs table 0 whose index is held in the
        ' item text, as ReadRecords and LoadListView store it.
        For J = 0 To Me.LStBuyer.Items.Count - 1
            If Me.LStBuyer.Items(J).Checked Then
                ' SLNO counts checked items only, so it runs 1, 2, 3 with no gaps even when
                ' unchecked items lie between them.
                SlNo = SlNo + 1
                dr = dt.NewRow()
                dr("BuyerID") = Val(UserDs.Tables(0).Rows(Val(Me.LStBuyer.Items(J).Text))("BuyerID"))
                dr("UserID") = Val(txtUserName.Tag)
                dr("SLNO") = Val(SlNo)
                dr("OpType") = "Delete"
                dt.Rows.Add(dr)
            End If
        Next
        ds.Tables.Add(dt)
        ' The same file name from CreateFileName is passed to both BuyerLogSave calls.
        strFile = CreateFileName("LogSave")
        objService = New WovenServ.WovenService
        Try
            xmlstr = objService.BuyerLogSave(GetXMLDoc(ds), strFile)
            ' For a rollback the first call is the whole operation. Any other OpType resends the
            ' same checked buyers as a second batch tagged with OpType.
            If OpType <> "Delete" Then
                ds = New DataSet
                dt = New DataTable("LogSave")
                With dt
                    .Columns.Add("BuyerID", Type.GetType("System.Int32"))
                    .Columns.Add("UserID", Type.GetType("System.Int32"))
                    .Columns.Add("SLNO", Type.GetType("System.Int32"))
                    .Columns.Add("OpType", Type.GetType("System.String"))
                End With

                SlNo = 0
                For J = 0 To Me.LStBuyer.Items.Count - 1
                    If Me.LStBuyer.Items(J).Checked Then
                        SlNo = SlNo + 1
                        dr = dt.NewRow()
                        dr("BuyerID") = Val(UserDs.Tables(0).Rows(Val(Me.LStBuyer.Items(J).Text))("BuyerID"))
                        dr("UserID") = Val(txtUserName.Tag)
                        dr("SLNO") = Val(SlNo)
                        dr("OpType") = OpType
                        dt.Rows.Add(dr)
                    End If
                Next

                ds.Tables.Add(dt)
                xmlstr = objService.BuyerLogSave(GetXMLDoc(ds), strFile)
            End If

            ' When the edited user is the one logged on, the cached buyer id list in gblUserDet is
            ' rebuilt so the current session sees the new assignment.
            If gblUserDet.intUserId = Val(txtUserName.Tag) Then
                gblUserDet.strBuyerIds = concatenateBuyerIds(gblUserDet.intUserId)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message(), MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default

        ' An empty reply means success; any other text is shown as the error. When both calls run,
        ' the reply checked is the one from the second call.
        If Trim(xmlstr) = "" Then
            Me.Cursor = Cursors.Default
            If OpType <> "Delete" Then
                MsgBox("Buyer Assigned", MsgBoxStyle.Information, Me.Text)
                ' HistorySave runs before init because it reads OpType, LabelTrackChanges.Tag and
                ' txtUserName.Text, all of which init clears.
                Call HistorySave()
                init()
            Else
                MsgBox("Assigned Buyer RollBack ", MsgBoxStyle.Information, Me.Text)
                Call init()
                Exit Sub
            End If
        Else
            MsgBox(xmlstr, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        objService.Dispose()

    End Sub
    ''' <summary>
    ''' Opens the users search with the typed text as a starting filter. On a pick, it stores the
    ''' code in Text, the id in Tag and the name in Label4.Tag, where RepPrint reads it, and loads
    ''' that user's buyers. Panel1 is then disabled until the Edit button enables it again.
    ''' </summary>
    Private Sub UserHelp()
        Dim clsh As New clsGblSearch
        Dim RetUsers As clsGblSearch.UsersType

        RetUsers = clsh.UsersHelp(Trim(txtUserName.Text) & "", 1, "Y", "Users Help")
        If RetUsers.Ret = True Then
            txtUserName.Text = RetUsers.UserCode
            txtUserName.Tag = RetUsers.userid
            Label4.Tag = RetUsers.UserName
            Call ReadRecords(Val(txtUserName.Tag))
            Panel1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Gets the user's buyers from BuyerRet, parses them into UserDs through GetDataSet, and builds
    ''' the list. The id is read from txtUserName.Tag rather than from lngUserId, so the Tag must
    ''' already be set.
    ''' </summary>
    Private Sub ReadRecords(ByVal lngUserId As Long)
        Dim xmldoc As New Xml.XmlDocument
        Dim objService As New WovenServ.WovenService
        Dim xmlstr, strFile, sStatus As String
        Me.Cursor = Cursors.WaitCursor
        Try
            xmlstr = objService.BuyerRet(Val(txtUserName.Tag)).OuterXml
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message(), MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        strFile = CreateFileName("BuyerRet")
        UserDs = GetDataSet(xmlstr, strFile)
        Me.Cursor = Cursors.Default
        ' gblDs is the same DataSet object as UserDs, so ChangeItems writes check state straight
        ' into the rows SaveData reads.
        gblDs = UserDs
        gblDs.AcceptChanges()
        ' The fixed columns from AddListViewColumn stay only when no table comes back. Otherwise
        ' LStBuyer.Clear below removes them and the columns are taken from the result's column
        ' names.
        AddListViewColumn()
        If UserDs.Tables.Count <> 0 Then
            LStBuyer.Clear()
            LStBuyer.Items.Clear()
            Dim I, J As Integer
            Dim sColumnName, sText As String
            LStBuyer.View = View.Details
            LStBuyer.FullRowSelect = True
            LStBuyer.GridLines = True
            LStBuyer.AllowColumnReorder = True
            LStBuyer.Columns.Add("", 20, HorizontalAlignment.Left)
            For I = 0 To UserDs.Tables(0).Columns.Count - 1
                sColumnName = Trim(UserDs.Tables(0).Columns(I).ColumnName)
                ' BuyerControl and BuyerId get no visible column; they drive the check box and the
                ' saved id instead.
                If (sColumnName = "BuyerControl") OrElse (sColumnName = "BuyerId") Then
                Else
                    LStBuyer.Columns.Add(Trim(UserDs.Tables(0).Columns(I).ColumnName), 300, HorizontalAlignment.Left)
                End If
            Next
            For J = 0 To UserDs.Tables(0).Rows.Count - 1
                ' The item text is the row index J as a string. ChangeItems, SaveData and
                ' chkSelect all rely on it to find the matching UserDs row.
                LStBuyer.Items.Add(J.ToString)
                ' The loop starts at column 1, so the value of column 0 is never shown as a
                ' sub-item. It is read only to decide the check mark.
                For I = 1 To UserDs.Tables(0).Columns.Count - 1
                    sText = Trim(UserDs.Tables(0).Columns(I).ColumnName)
                    If (sText = "BuyerControl") OrElse (sText = "BuyerId") Then
                        ' The check comes from column 0 of the row, tested once for each hidden
                        ' column met. It assumes the flag sits in that first column.
                        If (Val(UserDs.Tables(0).Rows(J).Item(0))) = 1 Then
                            LStBuyer.Items(J).Checked = True
                        End If
                    Else
                        LStBuyer.Items(J).SubItems.Add(UserDs.Tables(0).Rows(J).Item(I).ToString)
                    End If
                Next
            Next
            ' With buyers loaded, the toolbar switches to its edit-or-delete layout so Edit and
            ' Delete become available.
            Call modCommon.ToolbarWhenEditOrDelete(tbrGeneral)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the fixed layout used by LoadListView. The zero-width columns keep BuyerControl,
    ''' BuyerId and the row index as sub-items without showing them, in the order LoadListView adds
    ''' them.
    ''' </summary>
    Private Sub AddListViewColumn()
        LStBuyer.Columns.Clear()
        LStBuyer.Columns.Add("", 20, HorizontalAlignment.Left)
        LStBuyer.Columns.Add("Buyer Control", 0, HorizontalAlignment.Left)
        LStBuyer.Columns.Add("BuyerId", 0, HorizontalAlignment.Left)
        LStBuyer.Columns.Add("Buyer Code", 200, HorizontalAlignment.Left)
        LStBuyer.Columns.Add("Buyers", 300, HorizontalAlignment.Left)
        LStBuyer.Columns.Add("Rows", 0, HorizontalAlignment.Left)
        LStBuyer.FullRowSelect = True
        LStBuyer.GridLines = True
        LStBuyer.AllowColumnReorder = True
        LStBuyer.View = View.Details
        LStBuyer.FullRowSelect = True
    End Sub
    ''' <summary>
    ''' Refills the list from Ds table 0, keeping each item's text as the row index k so ChangeItems
    ''' can still map items to rows. When blnSelItems is True, only rows whose BuyerControl is 1 are
    ''' listed, and j tracks the next list position. Example: flags 0, 1, 1 give items 0 and 1 with
    ''' texts "1" and "2".
    ''' </summary>
    Private Function LoadListView(ByVal Ds As DataSet, Optional ByVal blnSelItems As Boolean = False)
        Dim i, j, k As Integer
        With Me.LStBuyer
            .Items.Clear()
            i = 0
            j = 0
            Me.LStBuyer.Items.Clear()
            For k = 0 To Ds.Tables(0).Rows.Count - 1
                If blnSelItems Then
                    If Val(Ds.Tables(0).Rows(k).Item("BuyerControl")) = 1 Then
                        Me.LStBuyer.Items.Add(k)
                        Me.LStBuyer.Items(j).SubItems.Add(Ds.Tables(0).Rows(k)("BuyerControl"))
                        Me.LStBuyer.Items(j).SubItems.Add(Ds.Tables(0).Rows(k)("BuyerId"))
                        Me.LStBuyer.Items(j).SubItems.Add(Ds.Tables(0).Rows(k)("ShCode"))
                        Me.LStBuyer.Items(j).SubItems.Add(Ds.Tables(0).Rows(k)("Buyer"))
                        ' The extra sub-item fills the zero-width Rows column with the source row
                        ' index; only the filtered view adds it.
                        Me.LStBuyer.Items(j).SubItems.Add(k)
                        Me.LStBuyer.Items(j).Checked = True
                        j = j + 1
                    End If
                Else
                    Me.LStBuyer.Items.Add(k)
                    ' In the full view the list position equals k, so Items(k) addresses the item
                    ' just added.
                    Me.LStBuyer.Items(k).SubItems.Add(Ds.Tables(0).Rows(k)("BuyerControl"))
                    Me.LStBuyer.Items(k).SubItems.Add(Ds.Tables(0).Rows(k)("BuyerId"))
                    Me.LStBuyer.Items(k).SubItems.Add(Ds.Tables(0).Rows(k)("ShCode"))
                    Me.LStBuyer.Items(k).SubItems.Add(Ds.Tables(0).Rows(k)("Buyer"))
                    If Val(Ds.Tables(0).Rows(k)("BuyerControl")) = 1 Then
                        Me.LStBuyer.Items(k).Checked = True
                    End If
                End If
            Next
        End With
        ' After a reload the toolbar takes its add layout, and button 2 is hidden on top of that.
        ToolbarWhenAdd(tbrGeneral)
        With tbrGeneral
            .Buttons(2).Visible = False
        End With
    End Function
    ''' <summary>
    ''' Ticks or unticks every item at once. It walks UserDs row numbers as list positions, which
    ''' holds for the full list, where there is one item per row. That is why chkView disables this
    ''' box while the list is filtered.
    ''' </summary>
    Private Sub chkSelect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelect.CheckedChanged
        Dim K As Integer
        ' With no user loaded UserDs has no tables, so the method does nothing.
        If UserDs.Tables.Count = 0 Then
            Exit Sub
        End If
        If chkSelect.Checked = True Then
            For K = 0 To UserDs.Tables(0).Rows.Count - 1
                LStBuyer.Items(K).Checked = True
            Next
        Else
            For K = 0 To UserDs.Tables(0).Rows.Count - 1
                LStBuyer.Items(K).Checked = False
            Next
        End If
    End Sub
    ''' <summary>
    ''' Shares its DataSet with UserDs after ReadRecords; before any user is chosen it is an empty
    ''' set.
    ''' </summary>
    Dim gblDs As New DataSet
    ''' <summary>
    ''' Copies each item's check state back to BuyerControl in gblDs, finding the row through the
    ''' index held in the item text. In the filtered view only the listed rows are updated; hidden
    ''' rows keep their earlier value.
    ''' </summary>
    Private Sub ChangeItems()
        Dim I As Integer
        Dim dtblBuyer As DataTable
        dtblBuyer = gblDs.Tables(0)
        With dtblBuyer
            For I = 0 To LStBuyer.Items.Count - 1
                If LStBuyer.Items.Item(I).Checked Then
                    .Rows(Val(LStBuyer.Items(I).Text))("BuyerControl") = 1
                Else
                    .Rows(Val(LStBuyer.Items(I).Text))("BuyerControl") = 0
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Switches between all buyers and only the assigned ones, once a user is selected. ChangeItems
    ''' runs before LoadListView on both paths so ticks made in the current view are saved into
    ''' gblDs before the items are rebuilt from it.
    ''' </summary>
    Private Sub chkView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkView.CheckedChanged
        If Val(txtUserName.Tag) <> 0 Then
            If chkView.Checked = True Then
                AddListViewColumn()
                ChangeItems()
                ' Passing True lists only the rows whose BuyerControl is 1, which now includes any
                ' boxes just ticked.
                LoadListView(gblDs, True)
                Me.chkSelect.Enabled = False
            Else
                ChangeItems()
                AddListViewColumn()
                LoadListView(gblDs)
                Me.chkSelect.Enabled = True
            End If
        Else
        End If

    End Sub
    ''' <summary>
    ''' Clicking the label opens the same user search as Enter or F2 in the text box.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        Call UserHelp()

    End Sub
    Private Sub txtUserName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserName.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            UserHelp()
        End If
    End Sub
    Private Sub txtUserName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.GotFocus
        ' The text box gets a tinted background while it has focus; the LostFocus handler returns
        ' it to white.
        txtUserName.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    Private Sub txtUserName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.LostFocus
        txtUserName.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
    ''' <summary>
    ''' Maps function keys to toolbar buttons by position: F1 to 0, F2 to 8, F3 to 1, F5 to 5, F6 to
    ''' 2, F7 to 9, F8 to 7 and F9 to 4. A key does nothing when its button is hidden, so keys
    ''' follow the same toolbar state as the mouse. F10 has no action.
    ''' </summary>
    Private Sub frmBuyerlog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim szTBBC As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                tbrGeneral_ButtonClick(sender, szTBBC)
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            Dim szTBBC As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                tbrGeneral_ButtonClick(sender, szTBBC)
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            Dim szTBBC As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then
                tbrGeneral_ButtonClick(sender, szTBBC)
            End If
        End If
        If e.KeyCode = Keys.F6 Then
            Dim szTBBC As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then
                tbrGeneral_ButtonClick(sender, szTBBC)
            End If
        End If
        If e.KeyCode = Keys.F7 Then
            Dim szTBBC As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then
                tbrGeneral_ButtonClick(sender, szTBBC)
            End If
        End If
        If e.KeyCode = Keys.F8 Then
            Dim szTBBC As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then
                tbrGeneral_ButtonClick(sender, szTBBC)
            End If
        End If
        If e.KeyCode = Keys.F9 Then
            Dim szTBBC As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then
                tbrGeneral_ButtonClick(sender, szTBBC)
            End If
        End If
        If e.KeyCode = Keys.F10 Then
        End If
        If e.KeyCode = Keys.F2 Then
            Dim szTBBC As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then
                tbrGeneral_ButtonClick(sender, szTBBC)
            End If
        End If
    End Sub

    Private Sub txtUserName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged

    End Sub
    ''' <summary>
    ''' The print button always runs the single-user report, which returns at once when no user text
    ''' is entered.
    ''' </summary>
    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Call RepPrint()
    End Sub
    ''' <summary>
    ''' Builds an all-users report from RepBuyerLogMst_Multi. Table 0 gives one row per user, and
    ''' table 1 gives that user's buyers, matched by UserId and joined with commas into one cell.
    ''' </summary>
    Private Sub RepPrint_MultiUser()
        Dim xmldoc As New Xml.XmlDocument
        Dim objService As New WovenServ.WovenService
        Dim xmlstr, vFileStr As String
        Dim strFile, ErrStr As String
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim RowCnt As Long
        RowCnt = 0
        Dim vFileStrMulti As String
        Try
            vFileStr = ""
            vFileStrMulti = ""
            vFileStrMulti = vFileStrMulti & "<Html><Body><H4 Align=Center  Width = 100> <Font Face=Verdana> BuyerLog Master </Font> </H4>" & _
                  "<Center><TABLE border=1 cellspacing = 0 width=750> "
            vFileStrMulti = vFileStrMulti & "<TR>" & _
                                            "<TD Width = 20> <Font Face=Verdana size=1 color=Black> S.No </FONT> </TD> "
            ' The reply is parsed once through cnvtToDs only to test for any table. It is then
            ' parsed again through GetDataSet, and that result is the one used for the report.
            xmlstr = objService.RepBuyerLogMst_Multi(0).OuterXml
            Dim xmlRepdoc As New Xml.XmlDocument
            xmlRepdoc.LoadXml(xmlstr)
            ds = cnvtToDs(xmlRepdoc)
            If ds.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message(), MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        strFile = CreateFileName("CountryReport")
        ds = GetDataSet(xmlstr, strFile)
        Me.Cursor = Cursors.Default
        ' A previous Report.html is deleted so the new report replaces it completely; Len of the
        ' Dir result is non-zero only when the file exists.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If

        Try
            Dim fs As New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            Dim st As New System.IO.StreamWriter(fs)
            Dim TotAmt, TotTrans As Double
            Dim NewTotAmt, NewTotTrans As Double
            If ds.Tables.Count <> 0 Then
                Dim drows, drSum() As DataRow
                vFileStrMulti = vFileStrMulti & " <TD Width = 100 Align=Center> <Font Face=Verdana size=1 ><b>User Name &nbsp;</b></FONT> </TD> "
                vFileStrMulti = vFileStrMulti & " <TD Align=Center> <Font Face=Verdana size=1 ><b> Buyer Name  &nbsp; </b></FONT> </TD> </TR>"
                Dim i, J As Integer
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    ' The UserId value is quoted inside the filter string, so table 1 rows are
                    ' matched by their UserId text.
                    drSum = ds.Tables(1).Select("UserId='" & ds.Tables(0).Rows(i).Item("UserId") & "'")
                    dr = ds.Tables(0).Rows(i)
                    RowCnt = RowCnt + 1
                    vFileStr = vFileStr & "<TR> <TD Width = 40><Font Face=Verdana size=1 Color=Black>" & RowCnt & "&nbsp;</FONT> </TD>"
                    vFileStr = vFileStr & " <TD Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(dr.Item("UserName")) & "&nbsp;</FONT> </TD>"
                    vFileStr = vFileStr & " <TD ><Font Face=Verdana size=1 Color=Black>"
                    For J = 0 To drSum.Length - 1
                        vFileStr = vFileStr & Trim(drSum(J).Item("Buyer")) & ","
                    Next
                    ' The trailing comma is cut only when buyers were added. Example: "A,B,"
                    ' becomes "A,B". With no buyers the last character is the cell's opening
                    ' markup, so it is left alone.
                    If drSum.Length > 0 Then
                        vFileStr = Microsoft.VisualBasic.Left(vFileStr, vFileStr.Length - 1)
                    End If
                    vFileStr = vFileStr & "&nbsp;</FONT> </TD></TR>"
                    dr = Nothing
                Next
                vFileStr = vFileStr & " </Table><P></P>"
            End If
            vFileStrMulti = vFileStrMulti & vFileStr & " </Center> </Body></Html>"

            st.Write(vFileStrMulti)
            st.Close()
            fs.Close()
            Dim obj As New frmReports
            ' The report is written to disk first and then opened by path in the frmReports
            ' browser control.
            obj.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            obj.Show()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message(), MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a one-user report of the buyers assigned to the selected user, with one numbered row
    ''' per buyer. The heading shows the user name kept in Label4.Tag by UserHelp.
    ''' </summary>
    Private Sub RepPrint()
        If Trim(txtUserName.Text) = "" Then
            Exit Sub
        End If
        Dim xmldoc As New Xml.XmlDocument
        Dim objService As New WovenServ.WovenService
        Dim xmlstr, vFileStr As String
        Dim strFile, ErrStr As String
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim RowCnt As Long
        Dim vFileStrMulti As String
        Try
            vFileStr = ""
            vFileStrMulti = ""
            vFileStrMulti = vFileStrMulti & "<Html><Body><H4 Align=Center  Width = 100> <Font Face=Verdana> BuyerLog Master </Font> </H4>" & _
                  "<Center>"

            vFileStrMulti = vFileStrMulti & "<Html><Body><H4 Align=Center  Width = 100> <Font Face=Verdana>      User : &nbsp;&nbsp;" & UCase(Trim(Label4.Tag)) & "</Font> </H4>" & _
                  "<Center><TABLE border=1 cellspacing = 0 width=250> "

            vFileStrMulti = vFileStrMulti & "<TR>" & _
                                            "<TD Width = 20> <Font Face=Verdana size=1 color=Black> S.No </FONT> </TD> "
            ' The report uses the user id from txtUserName.Tag, not the typed text, so it reflects
            ' the last user chosen through UserHelp.
            xmlstr = objService.RepBuyerLogMst(Val(txtUserName.Tag)).OuterXml
            Dim xmlRepdoc As New Xml.XmlDocument
            xmlRepdoc.LoadXml(xmlstr)
            ds = cnvtToDs(xmlRepdoc)
            If ds.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message(), MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        strFile = CreateFileName("CountryReport")
        ds = GetDataSet(xmlstr, strFile)
        Me.Cursor = Cursors.Default

        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If

        Try
            Dim fs As New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            Dim st As New System.IO.StreamWriter(fs)
            Dim drSumm As DataRow
            If ds.Tables.Count <> 0 Then
                dr = ds.Tables(0).Rows(0)
                vFileStrMulti = vFileStrMulti & " <TD Width = 150> <Font Face=Verdana size=1> Buyer Name  &nbsp; </FONT> </TD> </TR>"
                ' Row numbers shown in the report start at 1 while RowCnt starts at 0, hence the
                ' plus one.
                For RowCnt = 0 To ds.Tables(0).Rows.Count - 1
                    drSumm = ds.Tables(0).Rows(RowCnt)
                    vFileStr = vFileStr & "<TR> <TD Width = 40><Font Face=Verdana size=1 Color=Black>" & Val(RowCnt) + 1 & "&nbsp;</FONT> </TD>"
                    vFileStr = vFileStr & " <TD Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(drSumm.Item("Buyer")) & "&nbsp;</FONT> </TD></TR>"
                    drSumm = Nothing
                Next
                vFileStr = vFileStr & " </Table><P></P>"
                dr = Nothing

            End If
            vFileStrMulti = vFileStrMulti & vFileStr & " </Center> </Body></Html>"

            st.Write(vFileStrMulti)
            st.Close()
            fs.Close()
            Dim obj As New frmReports
            obj.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            obj.Show()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message(), MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Records the save in the shared history fields, then calls SaveHistory. The transaction type
    ''' is the current OpType, and the track-changes note is trimmed to 200 characters, so a
    ''' 250-character note keeps its first 200.
    ''' </summary>
    Private Sub HistorySave()
        History_Form_Id = 25
        History_Transaction_Comments = "User Name : " + Trim(txtUserName.Text)
        History_Transaction_Type = OpType
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
        Call SaveHistory()
    End Sub
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' The note stays in the Tag until init clears it after a save. Cancelling the input box
        ' stores an empty string.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub
    ''' <summary>
    ''' Dispatches on the button's Tag, not its position. Delete and Mode ask for confirmation
    ''' first, and Save and Delete set OpType before SaveData reads it.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        With e.Button
            Select Case .Tag
                Case "Add"
                ' Edit re-enables Panel1, which UserHelp disables after a user is picked, and
                ' moves the toolbar to its add layout.
                Case "Edit"
                    ToolbarWhenAdd(Me.tbrGeneral)
                    Panel1.Enabled = True
                Case "Delete"
                    If MsgBox("Do U Want Rollback the Assigned Buyer ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    OpType = "Delete"
                    Call SaveData()
                Case "Exit"
                    Me.Close()
                Case "Save"
                    OpType = "Save"
                    Call SaveData()
                Case "Mode"
                    If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    init()
                Case "Help"
                    UserHelp()
                ' With a selected user id the single-user report is printed; with none, the
                ' all-users report.
                Case "Print"

                    If Val(txtUserName.Tag) <> 0 Then
                        Call RepPrint()
                    Else
                        Call RepPrint_MultiUser()
                    End If

            End Select
        End With
    End Sub
End Class
