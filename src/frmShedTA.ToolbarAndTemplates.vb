Imports System.Data.SqlClient
Imports System.Xml
Imports Microsoft.Office.Interop

Partial Public Class frmShedTA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Function keys act as toolbar clicks by button index: F2 uses button 0, F3 button 1, F5
    ''' button 5, F6 button 2, F8 button 7 and F9 button 4. A key does nothing while its button is
    ''' hidden, so keys follow the same enable rules as the toolbar. Reordering the toolbar buttons
    ''' changes which action each key runs.
    ''' </summary>
    Private Sub KeyManipulations(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' The event args carry the real button, so tbrGeneral_ButtonClick reads the same Tag
            ' it would get from a mouse click.
            Dim toolBarButtonClickEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                tbrGeneral_ButtonClick(sender, toolBarButtonClickEventArgs)
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            Dim toolBarButtonClickEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                tbrGeneral_ButtonClick(sender, toolBarButtonClickEventArgs)
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            Dim toolBarButtonClickEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then
                tbrGeneral_ButtonClick(sender, toolBarButtonClickEventArgs)
            End If
        End If
        If e.KeyCode = Keys.F6 Then
            Dim toolBarButtonClickEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then
                tbrGeneral_ButtonClick(sender, toolBarButtonClickEventArgs)
            End If
        End If
        If e.KeyCode = Keys.F8 Then
            Dim toolBarButtonClickEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then
                tbrGeneral_ButtonClick(sender, toolBarButtonClickEventArgs)
            End If
        End If
        If e.KeyCode = Keys.F9 Then
            Dim toolBarButtonClickEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then
                tbrGeneral_ButtonClick(sender, toolBarButtonClickEventArgs)
            End If
        End If
        ' Enter is turned into a Tab keystroke, so Enter moves focus to the next control.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' The action is chosen by the button's Tag string, not its position, so clicks and function
    ''' keys share one path. A Tag outside the listed cases does nothing. CurrenMode, set here, is
    ''' shared state: LoadHeaderValues saves TANo 0 in "New" mode, CalcDate runs only in "New" mode,
    ''' and lbltrackno_Click blocks the plan lookup in "New" mode.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick

        Dim btnobj As ToolBarButton = e.Button
        Select Case btnobj.Tag
            ' Add sets the toolbar first, then switches to "New" mode and clears the form.
            ' UserTaginGrid then fills the user column from the highest saved plan number. The
            ' company lookup defaults to the logged-in company, with its id in Tag, so IsValid's
            ' company check passes without a lookup.
            Case "Add"
                modCommon.GenrForTblr(e, tbrGeneral, Me)
                CurrenMode = "New"
                ClearControls()
                UserTaginGrid()
                Enable()
                txtSampNo.Enabled = False
                txtCompany.Text = gblCompDet.Company
                txtCompany.Tag = gblCompDet.CompanyId
                txtBuyer.Focus()
            ' Edit keeps the loaded plan on screen. It disables GroupBox2 and the plan number box,
            ' so none of their controls can be changed while editing.
            Case "Edit"
                CurrenMode = "Edit"
                GenrForTblr(e, tbrGeneral, Me)
                Enable()
                GroupBox2.Enabled = False
                txtSampNo.Enabled = False
            ' Answering No returns before CurrenMode or any control changes. After Delete the form
            ' is cleared and left in "New" mode.
            Case "Delete"
                If (MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No) Then
                    Return
                End If
                CurrenMode = "Delete"
                Delete()
                GenrForTblr(e, tbrGeneral, Me)
                ClearControls()
                txtSampNo.Text = ""
                CurrenMode = "New"
                Enable()
            Case "Exit"
                Me.Close()
            ' IsValid shows its own message and leaves the form unchanged when a check fails. For
            ' every type except Others, a reference id must also be present. When it is blank, the
            ' message names the current reference label (IPO No, Enquiry No or Sample No) and
            ' nothing is saved.
            Case "Save"
                If IsValid() Then
                    If OptOthers.Checked Then
                        Save()
                    Else
                        If txtrefid.Text <> "" Then
                            Save()
                        Else
                            MsgBox("Select the  " + lblref.Text)
                            txtrefid.Focus()
                            Return
                        End If
                    End If
                    ' Yes keeps the form in Edit mode with only the plan number open, ready to
                    ' pick another plan. No resets to a blank form with mode "" and the default
                    ' company.
                    If MsgBox("Do You Want To Continue in this Mode", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        Disable()
                        ToolbarWhenEditOrDelete(tbrGeneral)
                        CurrenMode = "Edit"
                        txtSampNo.Enabled = True
                        txtSampNo.Focus()
                    Else
                        GenrForTblr(e, tbrGeneral, Me)
                        CurrenMode = ""
                        ClearControls()
                        Enable()
                        txtCompany.Text = gblCompDet.Company
                        txtCompany.Tag = gblCompDet.CompanyId
                        txtCompany.Select(0, 0)
                        txtCompany.Focus()
                        txtSampNo.Text = ""
                    End If
                End If
            Case "Help"
                TAHelp()
            ' Mode discards unsaved edits once the user confirms. Disposing errp1 removes the
            ' error marks left by IsValid, and only the plan number box stays enabled for the next
            ' lookup.
            Case "Mode"
                If (MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No) Then
                    Return
                End If
                GenrForTblr(e, tbrGeneral, Me)
                errp1.Dispose()
                ClearControls()
                CurrenMode = ""
                txtSampNo.Text = ""
                Disable()
                txtSampNo.Enabled = True
                txtSampNo.Focus()
        End Select
        btnobj = Nothing

    End Sub

    Private Sub btnCLose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLose.Click

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

    End Sub


    ''' <summary>
    ''' When the active row is the last one, a row is appended at the end. Otherwise MaxRows grows
    ''' first, which gives room for the rows that InsertRows pushes down. Example: with 5 rows and
    ''' row 2 active, MaxRows becomes 6, a blank row appears at 2, and old rows 2 to 5 move to 3 to
    ''' 6.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click

        If grdUser.MaxRows = grdUser.ActiveRow Then
            grdUser.MaxRows = grdUser.MaxRows + 1
            grdUser.Row = grdUser.MaxRows
            grdUser.Focus()
        Else
            grdUser.MaxRows = grdUser.MaxRows + 1
            grdUser.InsertRows(grdUser.ActiveRow, 1)
            grdUser.Row = grdUser.ActiveRow
            grdUser.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Returns on an empty grid so MaxRows never drops below zero. Otherwise the active row is
    ''' removed with Delete_Row and the count shrinks by one.
    ''' </summary>
    Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColorSub.Click
        If grdUser.MaxRows = 0 Then
            Exit Sub
        End If
        Delete_Row(grdUser.ActiveRow, grdUser, 1)
        grdUser.MaxRows = grdUser.MaxRows - 1
        grdUser.Row = grdUser.ActiveRow
        grdUser.Focus()

    End Sub

    ''' <summary>
    ''' The active column and row are saved in gac and gar first, and the lookups below set Row and
    ''' Col back from them. Key code 113 is F2: column 1 opens the task lookup (every task for
    ''' Others, else TaskHelp), column 5 opens the dependent lookup, and column 6 opens user
    ''' assignment.
    ''' </summary>
    Private Sub grdUser_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdUser.KeyDownEvent
        gac = grdUser.ActiveCol
        gar = grdUser.ActiveRow
        If e.keyCode = 113 Then
            If grdUser.ActiveCol = 1 Then
                If OptOthers.Checked = True Then
                    AllTaskHelp()
                Else
                    TaskHelp()
                End If
            ElseIf grdUser.ActiveCol = 5 Then
                AllTaskHelpd()
            End If
            If grdUser.ActiveCol = 6 Then
                grdUser.Col = gac
                grdUser.Row = gar
                userAssigned()
            End If
        End If

        ' Codes 46 and 8 are Delete and Backspace. On the task, planned date and dependent columns
        ' they clear both the text and the tag, so a cleared dependent reads as 0 in
        ' GetDependentID.
        If e.keyCode = 46 Or e.keyCode = 8 Then
            If grdUser.ActiveCol = 1 Or grdUser.ActiveCol = 3 Or grdUser.ActiveCol = 5 Then
                grdUser.Col = gac
                grdUser.Row = gar
                grdUser.Text = ""
                grdUser.CellTag = 0
            End If
        End If
        ' This runs on every key pressed in the lead-days column, so planned dates are
        ' recalculated while the number is typed. Evaluate always runs before CalcDate.
        If grdUser.ActiveCol = 4 Then
            Evaluate()
            CalcDate()
        End If
    End Sub

    ''' <summary>
    ''' The reference field is labelled "IPO No" for Regular plans. BtnImage is shown only while
    ''' Regular is checked, because this handler also runs when the option is unchecked.
    ''' </summary>
    Private Sub OptRegular_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptRegular.CheckedChanged
        lblref.Visible = True
        txtrefid.Visible = True
        lblref.Text = "IPO No"
        If OptRegular.Checked = True Then
            BtnImage.Visible = True
        Else
            BtnImage.Visible = False
        End If
    End Sub

    Private Sub optEnquiry_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEnquiry.CheckedChanged
        lblref.Visible = True
        txtrefid.Visible = True
        lblref.Text = "Enquiry No"
    End Sub

    Private Sub optSample_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSample.CheckedChanged
        lblref.Visible = True
        txtrefid.Visible = True
        lblref.Text = "Sample No"
    End Sub

    ''' <summary>
    ''' Others hides the reference field. Save does not ask for a reference for this type, and
    ''' lblref_Click opens no lookup for it.
    ''' </summary>
    Private Sub OptOthers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptOthers.CheckedChanged
        lblref.Visible = False
        txtrefid.Visible = False
    End Sub

    ''' <summary>
    ''' Enter toggles the check mark of the first selected user, matching a mouse click on its
    ''' checkbox.
    ''' </summary>
    Private Sub lvUsers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvUsers.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lvUsers.SelectedItems.Count > 0 Then
                lvUsers.SelectedItems(0).Checked = Not lvUsers.SelectedItems(0).Checked
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each lookup label opens its help and then disables the text box, leaving the lookup as the
    ''' way to change that value.
    ''' </summary>
    Private Sub lblbuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblbuyer.Click
        BuyerHelp("")
        txtBuyer.Enabled = False
    End Sub

    Private Sub lblcountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcountry.Click
        CountryHelp("", "")
        txtCountry.Enabled = False
    End Sub

    Private Sub lblgarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblgarment.Click
        GarmentHelp("")
        txtGarDesc.Enabled = False
    End Sub

    Private Sub lblcompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcompany.Click
        CompanyHelp("")
        txtCompany.Enabled = False
    End Sub

    Private Sub lblseason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblseason.Click
        SeasonHelp("")
        txtSeason.Enabled = False
    End Sub

    ''' <summary>
    ''' The plan lookup is blocked in "New" mode, where no saved plan number is chosen.
    ''' </summary>
    Private Sub lbltrackno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbltrackno.Click
        If CurrenMode = "New" Then
            Exit Sub
        Else
            TAHelp()
            txtSampNo.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' The lookup used depends on the checked plan type. When no type is checked, focus moves to
    ''' GroupBox2 so one can be picked.
    ''' </summary>
    Private Sub lblref_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblref.Click
        If txtrefid.Enabled = True Then
            If optSample.Checked = True Then
                SampleHelp("")
            ElseIf OptRegular.Checked = True Then
                IPOHelp("")
            ElseIf optEnquiry.Checked = True Then
                EnquiryHelp("")
            ElseIf OptOthers.Checked = True Then
            Else
                MsgBox("Select the type")
                GroupBox2.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Lists the distinct type values in tblTrackAssign other than E, G, R and S as template day
    ''' counts. The chosen value goes into txtTemplate. Answering Yes replaces the grid with that
    ''' template, then recalculates dates, writes descriptions and blanks empty rows. LoadTempTable
    ''' runs after an empty result and after an error, but not after a No, because Exit Sub leaves
    ''' before it.
    ''' </summary>
    Private Sub TATemplateHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Dim StrSql As String
        Dim Hlp As frmHelp
        Try
            ReDim StrColName(1)
            ReDim StrColCap(1)
            ReDim StrColWidth(1)
            StrColName(0) = "TATemplateDays"
            StrColCap(0) = "CPTemplateDays"
            StrColWidth(0) = 120
            Hlp = New frmHelp
            StrSql = ""
            HelpQry = "  select distinct type as TATemplateDays  " & _
                      " from tblTrackAssign where type not in ('E','G','R','S')    " & StrSql
            If Hlp.PopulateControls(0, "CP-TemplateHelp", 1, StrDefText, True) = True Then
                Hlp.ShowDialog()
            End If
            ' As in TAHelp, HelpDT holds the selection. An empty table leaves txtTemplate and the
            ' grid unchanged.
            If HelpDT.Rows.Count = 0 Then
            Else
                txtTemplate.Text = HelpDT.Rows(0)("TATemplateDays")
                If (MsgBox("Do U Want to load in Grid ? ", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No) Then
                    Exit Sub
                End If
                ClearGrid(grdUser)
                DisplayTATemplate()
                Evaluate()
                CalcDate()
                SetDescription()
                ClearRows()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

        LoadTempTable()
    End Sub

    ''' <summary>
    ''' CalcDate writes a date into every grid row, including rows with no task. This blanks the
    ''' planned date and lead days on rows whose task text is empty.
    ''' </summary>
    Private Sub ClearRows()
        Dim i As Integer
        For i = 1 To grdUser.MaxRows
            grdUser.Row = i
            grdUser.Col = 2
            If Trim(grdUser.Text) = "" Then
                grdUser.Col = 3
                grdUser.Text = ""

                grdUser.Col = 4
                grdUser.Text = ""
            End If
        Next
        If grdUser.MaxRows < colActDays Then
            grdUser.MaxRows = colActDays
        End If
    End Sub

    ''' <summary>
    ''' Loads template tasks from the procedure vGetTATemplate, keyed by the number in txtTemplate.
    ''' On a service error the grid is left as it was. Rows are written from row 1: task name with
    ''' TrackID as tag, days, and dependent name with DependID as tag. The grid grows once the count
    ''' reaches MaxRows. Example: with 3 rows and 3 results it ends with 4 rows and one blank row
    ''' after the last task.
    ''' </summary>
    Sub DisplayTATemplate()
        Dim xmldoc As New XmlDocument
        Dim ds As DataSet
        Dim srCount As Integer
        Dim sXML As String
        Dim sParam As WovenServ.SqlParameter
        Dim sqlParam(0) As WovenServ.SqlParameter
        Try
            sParam = New WovenServ.SqlParameter
            sParam.ParameterName = "@TADays"
            sParam.Value = Val(txtTemplate.Text)
            sParam.DbType = WovenServ.DbType.Int32
            If obj Is Nothing Then
                obj = New WovenServ.WovenService
            End If
            sqlParam(0) = sParam
            sXML = obj.FillDatasetFromProcedure("vGetTATemplate", sqlParam).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return
        End Try
        xmldoc.LoadXml(sXML)
        ds = cnvtToDs(xmldoc)
        ' With no table the search is reported empty. An empty table skips the loop and writes
        ' nothing.
        If ds.Tables.Count < 1 Then
            MsgBox("No Search Record  Found !", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        Else
            Dim oDT As DataTable
            srCount = 0
            oDT = ds.Tables(0)
            Dim i As Integer
            For i = 0 To ds.Tables(0).Rows.Count - 1
                srCount = srCount + 1
                If srCount >= grdUser.MaxRows Then grdUser.MaxRows = grdUser.MaxRows + 1
                grdUser.Col = 2
                grdUser.Row = srCount
                grdUser.CellTag = oDT.Rows(i)("TrackID")
                grdUser.Text = oDT.Rows(i)("TrackName")
                grdUser.Col = 4
                grdUser.Row = srCount
                grdUser.Text = oDT.Rows(i)("Days")
                grdUser.Col = 5
                grdUser.Row = srCount
                grdUser.CellTag = oDT.Rows(i)("DependID")
                grdUser.Text = oDT.Rows(i)("Depend")
            Next
            oDT = Nothing
        End If
    End Sub
    ''' <summary>
    ''' For each grid row, queries the users assigned to that row's task in the plan with the
    ''' highest TANo in tblTADtl, one query per row. The row's user column gets the ids joined with
    ''' a trailing comma (for example "5,9,") as its tag and the names joined by " , " as text.
    ''' LoadUserDetailValues splits the tag on commas and skips blank pieces, so the trailing comma
    ''' adds no user row.
    ''' </summary>
    Private Function UserTaginGrid()
        Dim strQuery, strXML As String
        Dim users, usersnames As String
        Dim odr, row As DataRow
        Dim odsUser As DataSet
        Dim obj As New WovenServ.WovenService
        odsUser = New DataSet
        For inc As Integer = 1 To grdUser.MaxRows
            grdUser.Row = inc
            grdUser.Col = 2
            strQuery = "Select TD.TANo,U.UserId,U.UserCode,U.Username,T.TrackName,T.TrackId " & _
            " From  tblUserMst U,tblTaUserDtl D,tblTADtl TD ,tblTrackMst T " & _
            " Where U.UserId = D.UserId And D.TANo = TD.TANo And TD.TrackId = T.TRackId " & _
            " and TD.TANo  = (select Max(TAno) from tblTADtl) and TD.TASlno  = D.TASLNo " & _
            " and TD.TrackId  =  " & Val(grdUser.CellTag) & " Order by T.TrackId "
            strXML = obj.ExecuteQuery(strQuery).OuterXml
            odsUser = GetDataSet(strXML, "")
            ' A row with no returned table keeps its user column unchanged.
            If odsUser.Tables.Count > 0 Then
                For i As Integer = 0 To odsUser.Tables(0).Rows.Count - 1
                    row = odsUser.Tables(0).Rows(i)
                    users = users + row.Item("UserID") + ","
                    usersnames += row.Item("UserName")
                    If i <> (odsUser.Tables(0).Rows.Count - 1) Then
                        usersnames = usersnames + " , "
                    End If
                    row = Nothing
                Next
                grdUser.Row = inc
                grdUser.Col = 6
                grdUser.CellTag = users
                grdUser.Text = usersnames

                users = ""
                usersnames = ""
            End If
        Next
        pnlUser.Visible = False
    End Function

    Private Function LoadLatestUser()

    End Function

    ''' <summary>
    ''' The lead-days column colActDays is hidden on each activation, yet CalcDate and DisplayDate1
    ''' still read it.
    ''' </summary>
    Private Sub frmShedTA_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        With grdUser
            .set_ColWidth(colActDays, 0)
        End With
    End Sub

    ''' <summary>
    ''' Runs only in "New" mode. Each row's planned date is the base date minus the row's colActDays
    ''' days. The base date is DTPShift when the ship-date plan is chosen, else DTPPackage. With
    ''' Sundays excluded, the count steps back one day at a time and adds a day each time a step
    ''' lands on Sunday. Example: base Wednesday, 3 days, steps Tuesday, Monday, Sunday, so 4 days
    ''' and Saturday.
    ''' </summary>
    Sub CalcDate()
        Dim nDT As DateTime
        Dim iDays As Integer
        Dim intNewDate As DateTime
        Dim maxdays As Object
        Dim intDays As Integer
        Dim ts As TimeSpan
        If CurrenMode = "New" Then
            If Text = "" Then
                Exit Sub
            End If
            With grdUser
                maxdays = 0
                For iLoop As Integer = 1 To grdUser.MaxRows
                    .Row = iLoop
                    .Col = colActDays
                    iDays = Val(.Text)
                    .Col = 3
                    If RBtnShipDt.Checked = True Then
                        If IsDate(.Text) Then
                            nDT = DTPShift.Value
                        Else
                            nDT = DTPShift.Value
                        End If

                    Else
                        If IsDate(.Text) Then
                            nDT = DTPPackage.Value
                        Else
                            nDT = DTPPackage.Value
                        End If
                    End If

                    If cbexcludesun.Checked = True Then
                        intDays = 0
                        For inc As Integer = 1 To iDays
                            intDays = intDays + 1
                            ts = New TimeSpan(intDays, 0, 0, 0)
                            intNewDate = nDT.Subtract(ts)
                            If intNewDate.DayOfWeek = DayOfWeek.Sunday Then
                                intDays = intDays + 1
                            End If
                        Next
                        ts = New TimeSpan(intDays, 0, 0, 0)
                        intNewDate = nDT.Subtract(ts)
                        ' maxdays keeps the largest day count, so the Sunday list below covers the
                        ' furthest date reached.
                        If intDays > maxdays Then
                            maxdays = intDays
                        End If
                        .Row = iLoop
                        .Col = 3
                        ' ToShortDateString writes the date in the current culture's short format.
                        ' LoadDetailValues sets the matching date type before parsing it.
                        .Text = intNewDate.ToShortDateString
                    Else
                        ts = New TimeSpan(iDays, 0, 0, 0)
                        intNewDate = nDT.Subtract(ts)

                        .Row = iLoop
                        .Col = 3
                        .Text = intNewDate.ToShortDateString
                    End If
                Next
                ' Lists each Sunday in the maxdays days before the base date. nDT is the same
                ' picker value for every row, so the last row's value serves for all. Without
                ' exclusion the list is emptied.
                If cbexcludesun.Checked = True Then
                    lbexsun.Items.Clear()
                    For iLoop As Integer = 1 To maxdays
                        ts = New TimeSpan(iLoop, 0, 0, 0)
                        intNewDate = nDT.Subtract(ts)
                        If intNewDate.DayOfWeek() = DayOfWeek.Sunday Then
                            lbexsun.Items.Add(nDT.Subtract(ts))
                        End If
                    Next
                Else
                    lbexsun.Items.Clear()
                End If
            End With
        End If
    End Sub

    Private Sub txtOrderDT_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Evaluate()
        CalcDate()
    End Sub

    ''' <summary>
    ''' For each row with a task, starts at the base date minus the lead days, counts the Sundays
    ''' from there up to the base date inclusive, and moves the start back by that count. Example:
    ''' base Wednesday, 3 days, start Sunday, one Sunday counted, result Saturday. An error while
    ''' counting is swallowed, and only the Sundays counted so far are used.
    ''' </summary>
    Private Sub DisplayDate1()
        Dim j As Integer
        For i As Integer = 1 To grdUser.MaxRows
            Dim ddt As Date
            Dim dt As Date
            Dim iDays As Long
            grdUser.Row = i
            grdUser.Col = 2
            If Val(grdUser.CellTag) <> 0 Then
                grdUser.Row = i
                grdUser.Col = colActDays
                iDays = Val(grdUser.Text)
                grdUser.Row = i
                grdUser.Col = 3
                If RBtnShipDt.Checked = True Then
                    ddt = DTPShift.Value.Subtract(New System.TimeSpan(iDays, 0, 0, 0))
                    dt = DTPShift.Value.Subtract(New System.TimeSpan(iDays, 0, 0, 0))
                Else
                    ddt = DTPPackage.Value.Subtract(New System.TimeSpan(iDays, 0, 0, 0))
                    dt = DTPPackage.Value.Subtract(New System.TimeSpan(iDays, 0, 0, 0))
                End If

                Dim CountSun As Long = 0
                Try
                    If RBtnShipDt.Checked = True Then
                        While CDate(Format(ddt, "Short Date")) <= CDate(DTPShift.Text)
                            If Weekday(CDate(Format(ddt, "Short Date")), FirstDayOfWeek.Sunday) = 1 Then
                                CountSun = CountSun + 1
                            End If
                            ddt = DateAdd("d", 1, Format(ddt, "Short Date"))
                            j = j + 1
                        End While
                    Else
                        While CDate(Format(ddt, "Short Date")) <= CDate(DTPPackage.Text)
                            If Weekday(CDate(Format(ddt, "Short Date")), FirstDayOfWeek.Sunday) = 1 Then
                                CountSun = CountSun + 1
                            End If
                            ddt = DateAdd("d", 1, Format(ddt, "Short Date"))
                            j = j + 1
                        End While
                    End If

                Catch ex As Exception

                End Try
                dt = dt.Subtract(New TimeSpan(CountSun, 0, 0, 0, 0))
                grdUser.Row = i
                grdUser.Col = 3
                grdUser.Text = dt.Date.ToShortDateString
            End If
        Next
    End Sub

    Private Sub grdUser_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdUser.KeyUpEvent

    End Sub

    ''' <summary>
    ''' For each row with task text and a dependent name, writes a sentence to column 8, which
    ''' LoadDetailValues saves as Description. Example: task Cutting, 5 days, dependent Shipment
    ''' gives " The Cutting Should Be Before 5(days) of Shipment". Zero days gives the same sentence
    ''' with "0(days)". Rows with no dependent keep their old column 8 text.
    ''' </summary>
    Sub SetDescription()
        For i As Integer = 1 To grdUser.MaxRows
            With grdUser
                Dim Desc As String
                Dim DependDays As Double
                Dim DependBefore As String
                Dim DependOn As String
                .Row = i
                .Col = 2
                DependOn = .Text.Trim
                If DependOn <> "" Then
                    .Col = 4

                    DependDays = Val(.Text)
                    If DependDays <> 0 Then
                        .Col = 5
                        DependBefore = .Text
                        If DependBefore <> "" Then
                            .Col = 3
                            Desc = .Text
                            .Col = 8
                            .Text = " The " + DependOn + " Should Be Before " + CStr(DependDays) + "(days) of " + DependBefore
                        End If
                    Else
                        .Col = 5
                        DependBefore = .Text
                        If DependBefore <> "" Then
                            .Col = 3
                            Desc = .Text
                            .Col = 8
                            .Text = " The " + DependOn + " Should Be Before " + CStr(DependDays) + "(days) of " + DependBefore
                        End If
                    End If
                End If
            End With
        Next
    End Sub

    Private Sub txtOrderDT_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Evaluate()
        CalcDate()
    End Sub

    Private Sub txtOrderDT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Evaluate()
        CalcDate()
    End Sub

    ''' <summary>
    ''' Toggling Sunday exclusion reruns Evaluate and CalcDate, so planned dates and the Sunday list
    ''' refresh, though CalcDate changes nothing outside "New" mode.
    ''' </summary>
    Private Sub cbexcludesun_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbexcludesun.CheckedChanged
        Evaluate()
        CalcDate()
    End Sub

End Class
