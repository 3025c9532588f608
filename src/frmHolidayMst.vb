' Maintains the holiday list for one year in a spread grid. Loading the form, picking a year or
' leaving edit mode runs a web service query for that year's holidays and fills the grid. Each
' saved row's holiday id is kept in the cell tag of its name column. Edit mode unlocks the grid
' and freezes the year list, and removing a row that already has an id queues that id in a
' module-level table instead of deleting it at once. Save checks every non-blank row and sends
' them all to the save service; only if that succeeds does it send the queued ids to the delete
' service, write a history record and reload through Init.
Option Strict Off
Option Explicit On
Public Class FrmHolidayMst

    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()
    End Sub

    Private intHlpcolor As System.Drawing.Color = System.Drawing.Color.FromArgb(247, 254, 214)
    ''' <summary>
    ''' Grid column indexes are 1-based. The day column is computed from the date and is neither
    ''' validated nor saved.
    ''' </summary>
    Const COLDATE = 1          '-- Date
    Const COLDAY = 2           '-- Day
    Const COLDESC = 3          '-- Desc 
    ''' <summary>
    ''' Holds either an empty string or "Edit". The add and remove buttons act only in "Edit", and
    ''' HistorySave records this value as the transaction type.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' Carries DT to the delete service; delete empties it again afterwards.
    ''' </summary>
    Dim DsDel As New DataSet("DSdel")
    Dim CurrentYear As String
    Dim rcount As Integer
    ''' <summary>
    ''' Holds the ids of saved holidays removed in edit mode until delete sends them. Retrieve
    ''' replaces it with an empty table, so a reload drops pending removals. Save declares its own
    ''' local DT and never touches this one.
    ''' </summary>
    Dim DT As New DataTable
    Dim DR As DataRow
    ''' <summary>
    ''' Counts queued removals; the Save button calls delete only when this is non-zero.
    ''' </summary>
    Dim chk As Integer = 0
    ''' <summary>
    ''' Set by Save. It stays False when the save service returns a message or throws, which stops
    ''' the Save button before the deletes and the reload.
    ''' </summary>
    Dim SaveOk As Boolean
    Private Sub Ena_Dis(ByVal Ena As Boolean)
        grddetails.Enabled = Ena
    End Sub
    Private Sub ClearGrid()
        '------------ Clearing the Grid 
        grddetails.MaxRows = 0
        ' Dropping to zero first blanks the existing rows, then ten empty rows are offered for
        ' entry.
        grddetails.MaxRows = 10
    End Sub
    ''' <summary>
    ''' Returns the form to browse mode: clears the operation and track-change text, resets the
    ''' toolbar, empties and locks the grid, selects the current year and reloads it.
    ''' </summary>
    Private Sub Init()
        OpType = ""
        LabelTrackChanges.Tag = ""
        ToolbarWhenEditOrExit(tbrGeneral)
        ClearGrid()
        Ena_Dis(False)
        ' Setting the year inside LabelDisplay can itself raise TxtYear_SelectedIndexChanged,
        ' which also calls Retrieve; the explicit call below covers the case where the selection
        ' does not change.
        LabelDisplay()
        Retrieve()

    End Sub
    Private Sub FrmHolidayMst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    ''' <summary>
    ''' Collects every row that RowValid counts as non-blank into a HolidayId/Date/Name table and
    ''' posts it as XML to the save service. A non-empty reply string is treated as an error
    ''' message.
    ''' </summary>
    Private Sub Save()
        SaveOk = False
        rcount = 0
        Dim ds As New DataSet
        Dim DT As New DataTable
        With DT
            .Columns.Add("HolidayId", System.Type.GetType("System.Int32"))
            .Columns.Add("Date", System.Type.GetType("System.String"))
            .Columns.Add("Name", System.Type.GetType("System.String"))
        End With
        Dim newRow As DataRow
        With grddetails
            For rcount = 1 To .MaxRows
                If RowValid(rcount) = True Then
                    ' RowValid moved the current cell, so the row and column are set again before
                    ' reading.
                    .Row = rcount
                    .Col = 1
                    newRow = DT.NewRow
                    ' GridValid has already rejected text that is not a date, so CDate can convert
                    ' it before DtToYMD.
                    newRow("Date") = DtToYMD(CDate(Trim(.Text)))
                    .Col = 3
                    newRow("Name") = Trim(.Text)
                    ' The column is still the name column, whose tag holds the id that Load_Grid
                    ' stored. Rows typed in edit mode have no tag, so Val gives 0 for them.
                    newRow("HolidayId") = Val(.CellTag)
                    DT.Rows.Add(newRow)
                End If
            Next
        End With
        ' With nothing to send, the save counts as done, but no service call, history record or
        ' message happens.
        If DT.Rows.Count = 0 Then
            SaveOk = True
            Exit Sub
        End If
        ds.Tables.Add(DT)
        Try

            Dim WSDT As New WovenServ.WovenService
            Dim strP As String
            strP = WSDT.PayHolidaySave(GetXMLDoc(ds))
            WSDT = Nothing
            If Len(strP) > 0 Then
                MsgBox(strP, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            SaveOk = True
            HistorySave()
            MsgBox("Records Added", MsgBoxStyle.Information, Me.Text)
            TxtYear.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        Finally
            ds.Tables.Clear()
        End Try
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim Stat As Boolean
        With e.Button
            Select Case .Tag
                Case "Save"
                    ' Order matters: validate, save, run the queued deletes only after a
                    ' successful save, then Init to reload. By the time chk is cleared, Retrieve
                    ' inside Init has already replaced DT.
                    Stat = GridValid()
                    If Stat = False Then Exit Sub
                    Save()
                    If Not SaveOk Then Exit Sub
                    If chk <> 0 Then
                        delete()
                    End If
                    Init()
                    chk = 0
                Case "Edit"
                    OpType = "Edit"
                    ToolbarWhenAdd(tbrGeneral)
                    Ena_Dis(True)
                    TxtYear.Enabled = False
                    ' Trimming to DataRowCnt drops the blank padding rows added by Load_Grid and
                    ' puts the cursor on the last filled row.
                    grddetails.MaxRows = grddetails.DataRowCnt
                    grddetails.SetActiveCell(1, grddetails.MaxRows)
                    grddetails.Focus()
                Case "Mode"
                    ' Reloading discards unsaved grid edits and reopens the year list that Edit
                    ' locked.
                    Init()
                    TxtYear.Enabled = True
                Case "Exit"
                    Me.Close()
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the removal queue, then asks the service for the selected year's holidays ordered
    ''' by month and day, and passes the result to Load_Grid. SQL style 103 returns each date as
    ''' dd/mm/yyyy text.
    ''' </summary>
    Private Sub Retrieve()
        Dim WODs As DataSet
        DT = New DataTable("tbldel")
        With DT
            .Columns.Add("HolidayId", System.Type.GetType("System.Int32"))
        End With
        Dim Str, ws As String
        WODs = New DataSet
        Dim ws1 As New WovenServ.WovenService

        Str = "select HoliId,HoliName,convert(varchar(10),HoliDt,103) as HoliDt from TblPayHolidayMst " _
            & "where datepart(year,Holidt)=" & TxtYear.SelectedItem _
            & " order by datepart(Month,Holidt),datepart(Day,Holidt)"

        ws = ws1.ExecuteQuery(Str).OuterXml
        WODs = GetDataSet(ws, "")
        Load_Grid(WODs)
    End Sub
    ''' <summary>
    ''' Fills the grid from the first returned table, one grid row per holiday starting at row 1,
    ''' and keeps at least ten rows for typing. For example, three holidays leave rows 4 to 10
    ''' blank.
    ''' </summary>
    Private Sub Load_Grid(ByVal WoDs As DataSet)
        Dim Row As Long
        If WoDs.Tables.Count = 0 Then
            ClearGrid()
            Exit Sub
        End If
        Dim rowData As DataRow
        Dim blklst As Boolean
        grddetails.MaxRows = WoDs.Tables(0).Rows.Count
        If grddetails.MaxRows < 10 Then
            grddetails.MaxRows = 10
        End If
        For Row = 0 To WoDs.Tables(0).Rows.Count - 1
            rowData = WoDs.Tables(0).Rows(Row)
            With grddetails
                .Row = Row + 1
                .Col = COLDATE
                .Text = Trim(rowData.Item("HoliDt"))
                .Col = COLDAY
                ' The day name is derived from the date text. DatePart and WeekdayName both count
                ' from Sunday, so a Sunday date gives 1 and "Sunday".
                .Text = WeekdayName(DatePart(DateInterval.Weekday, rowData.Item("HoliDt")), False, FirstDayOfWeek.Sunday)
                .Col = COLDESC
                .Text = Trim(rowData.Item("HoliName"))
                ' The id sits on the name cell; Save and btColorSub read it back from that same
                ' column, and 0 marks a row that was never saved.
                .CellTag = Val(rowData.Item("HoliId"))
            End With
            rowData = Nothing
        Next
        ' Only the last holiday's id is checked. When Check4Del returns True, toolbar button 2 is
        ' hidden, which also disables its F6 shortcut.
        blklst = Check4Del("MStVHoliday", Val(WoDs.Tables(0).Rows(WoDs.Tables(0).Rows.Count - 1).Item("HoliId")))
        If blklst = True Then
            tbrGeneral.Buttons(2).Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Changing the year rewrites the range heading, so 2024 gives "01/01/2024  -  31/12/2024", and
    ''' then reloads the grid.
    ''' </summary>
    Private Sub TxtYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtYear.SelectedIndexChanged
        CurrentYear = TxtYear.SelectedItem
        LblHead.Text = "01/01/" & CurrentYear & "  -  31/12/" & CurrentYear
        Retrieve()
    End Sub
    Private Sub LabelDisplay()
        CurrentYear = Year(Today)
        ' The year list of the designer ends at 2015; a later current year joins it.
        If Not TxtYear.Items.Contains(CurrentYear) Then TxtYear.Items.Add(CurrentYear)
        TxtYear.SelectedItem = CurrentYear
        LblHead.Text = "01/01/" & CurrentYear & "  -  31/12/" & CurrentYear
    End Sub
''' <summary>
''' Stops at the first incomplete non-blank row, shows a message and puts the cursor on the failing
''' cell; the function then returns its default False. Blank rows are skipped, so an empty grid
''' passes.
''' </summary>
Private Function GridValid() As Boolean
        '------------------ Grid - Validation
        '------------------ Checking Whether the Inputs for Each Row are Complete
        '------------------ Returns True if the Data entered in the Grid are complete else returns FALSE
        rcount = 0
        With grddetails
            For rcount = 1 To .MaxRows
                If RowValid(rcount) = True Then
                    .Row = rcount
                    .Col = COLDATE
                    If Len(Trim(.Text)) = 0 Then
                        MsgBox("Enter the Date", MsgBoxStyle.Critical, Me.Text)
                        .Action = FPSpreadADO.ActionConstants.ActionActiveCell
                        .SetActiveCell(COLDATE, rcount)
                        grddetails.Focus()
                        Exit Function
                    Else
                        ' The date must parse and fall in the selected year. With 2024 selected,
                        ' "15/08/2023" is rejected, as is any text that is not a date.
                        If Not IsDate(.Text) OrElse Year(CDate(.Text)) <> TxtYear.SelectedItem Then
                            MsgBox("Enter the Proper Date", MsgBoxStyle.Critical, Me.Text)
                            .Action = FPSpreadADO.ActionConstants.ActionActiveCell
                            .SetActiveCell(COLDATE, rcount)
                            grddetails.Focus()
                            Exit Function
                        End If
                    End If
                    .Col = COLDESC
                    If Len(Trim(.Text)) = 0 Then
                        MsgBox("Enter the Holiday Name", MsgBoxStyle.Critical, Me.Text)
                        .Action = FPSpreadADO.ActionConstants.ActionActiveCell
                        .SetActiveCell(COLDESC, rcount)
                        grddetails.Focus()
                        Exit Function
                    End If
                End If
            Next
        End With
        GridValid = True
    End Function
    ''' <summary>
    ''' A row counts as in use when its date or name cell has any non-space text; the day column is
    ''' ignored. It leaves the grid's current cell on that row's name column, which callers then
    ''' overwrite.
    ''' </summary>
    Private Function RowValid(ByVal rcount As Integer) As Boolean
        '------------------ Checking the Given Row is Valid 
        '------------------ Valid if any A Values in the Row 
        '------------------ Returns TRUE is the cell value s are not valid 
        Dim Tmp As String
        With grddetails
            .Row = rcount
            .Col = COLDATE
            Tmp = Trim(.Text)
            .Col = COLDESC
            Tmp = Tmp & Trim(.Text)
        End With
        If Len(Trim(Tmp)) <> 0 Then RowValid = True
    End Function
    Private Sub grddetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles grddetails.KeyDownEvent
        '------------------------ Grid Keydown 
        With grddetails
            ' Only Enter is handled. Pressing it in the name column of the last row appends a row,
            ' so typing can go past the end.
            If e.keyCode <> 13 Then Exit Sub
            Select Case .ActiveCol

                Case COLDESC
                    If .Row = grddetails.MaxRows Then .MaxRows = .MaxRows + 1
                    .Col = COLDATE
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Refreshes the day column whenever the active row's date cell holds a valid date. Text that
    ''' is not a date leaves the old day name in place.
    ''' </summary>
    Private Sub grddetails_Change(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ChangeEvent) Handles grddetails.Change
        Dim holiDate As Date
        With grddetails
            .Row = .ActiveRow
            .Col = COLDATE
            If Not IsDate(.Text) Then Exit Sub
            holiDate = CDate(.Text)
            Select Case .ActiveCol
                Case COLDATE
                    .Col = COLDAY
                    .Text = WeekdayName(DatePart(DateInterval.Weekday, holiDate), False, FirstDayOfWeek.Sunday)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Works only in edit mode: grows the grid by one, inserts a blank row under the active row and
    ''' moves to its date cell.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
        If OpType <> "Edit" Then Exit Sub
        With grddetails
            .MaxRows = .MaxRows + 1
            .InsertRows(.ActiveRow + 1, 1)
            .SetActiveCell(COLDATE, .ActiveRow + 1)
            .Focus()
        End With
    End Sub
    ''' <summary>
    ''' Removes the active row in edit mode. A row whose name-cell tag is 0 was never saved and is
    ''' only dropped from the grid. For a saved row, the id is also queued in DT and counted in chk,
    ''' and the service delete waits for the next successful Save.
    ''' </summary>
    Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColorSub.Click
        If OpType <> "Edit" Or grddetails.MaxRows = 0 Then
            Exit Sub
        Else
            grddetails.Row = grddetails.ActiveRow
            grddetails.Col = COLDESC

            If Val(grddetails.CellTag) = 0 Then
                With grddetails
                    Delete_Row(.ActiveRow, grddetails, COLDATE)
                    .MaxRows = .MaxRows - 1
                    .SetActiveCell(COLDATE, .MaxRows)
                    .Focus()
                End With
            Else
                chk = chk + 1
                With grddetails
                    .Row = .ActiveRow
                    .Col = COLDESC
                    DR = DT.NewRow
                    DR("HolidayId") = Val(.CellTag)
                    DT.Rows.Add(DR)
                    'Calling deleting function to delete the selected rows
                    Delete_Row(.ActiveRow, grddetails, COLDATE)
                    .MaxRows = .MaxRows - 1
                    .SetActiveCell(COLDATE, .MaxRows)
                    .Focus()
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sends the queued ids as XML to the delete service. A non-empty reply is shown as an error,
    ''' but the Save button still reloads afterwards.
    ''' </summary>
    Private Sub delete()
        DsDel.Tables.Add(DT)
        Try
            Dim strP As String
            Dim WSDT As New WovenServ.WovenService
            strP = WSDT.PayHolidayDelete(GetXMLDoc(DsDel))
            WSDT = Nothing
            If Len(Trim(strP)) <> 0 Then
                MsgBox(strP, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        Finally
            ' A DataTable can belong to only one DataSet at a time, so DT is detached here and can
            ' be added again on a later delete.
            DsDel.Tables.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Maps function keys to toolbar buttons by position: F1 to 0, F2 to 8, F3 to 1, F5 to 5, F6 to
    ''' 2, F8 to 7 and F9 to 4. The click fires only while that button is visible, so a hidden
    ''' button makes its key do nothing.
    ''' </summary>
    Private Sub FrmHolidayMst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.F1 Then
            Dim myEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then
                tbrGeneral_ButtonClick(sender, myEventArgs)
            End If
        End If
        If e.KeyCode = System.Windows.Forms.Keys.F3 Then
            Dim myEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then
                tbrGeneral_ButtonClick(sender, myEventArgs)
            End If
        End If
        If e.KeyCode = System.Windows.Forms.Keys.F5 Then
            Dim myEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then
                tbrGeneral_ButtonClick(sender, myEventArgs)
            End If
        End If
        If e.KeyCode = System.Windows.Forms.Keys.F6 Then
            Dim myEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then
                tbrGeneral_ButtonClick(sender, myEventArgs)
            End If
        End If
        If e.KeyCode = System.Windows.Forms.Keys.F8 Then
            Dim myEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then
                tbrGeneral_ButtonClick(sender, myEventArgs)
            End If
        End If
        If e.KeyCode = System.Windows.Forms.Keys.F9 Then
            Dim myEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then
                tbrGeneral_ButtonClick(sender, myEventArgs)
            End If
        End If
        If e.KeyCode = System.Windows.Forms.Keys.F2 Then
            Dim myEventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then
                tbrGeneral_ButtonClick(sender, myEventArgs)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the shared history fields and calls SaveHistory. The comment names the year, the type
    ''' is OpType, and the track-change text is cut to 200 characters.
    ''' </summary>
    Private Sub HistorySave()
        History_Form_Id = 29
        History_Transaction_Comments = "Year : " & Trim(TxtYear.Text)
        History_Transaction_Type = OpType
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' The text stays in the label's Tag until HistorySave reads it; Init clears it back to
        ' empty.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", "")
    End Sub
End Class
