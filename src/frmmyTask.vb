' Lists the tasks assigned to one user, marks each with a status picture, and lets the user edit
' actual dates, completion status, remarks and a per-task daily work log before sending everything
' back in one save call. Display asks the web service for the user's tasks as XML, turns it into a
' DataSet, fills grduser, and keeps the whole result in tds and the work-log rows in Wdt.
' Selecting a grid row copies that task's header fields from tds into the text boxes, and the
' column 4 button opens PnlWorkFlow, where GrdWork edits Wdt in memory. Save later packs the grid
' rows and a copy of Wdt into one XML document. Save and the work-log code read their keys from
' txtSampNo, txtTaskName.Tag and txtIpoNo.Tag, which only hold values after a row has been entered
' and its workflow panel opened.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Xml
Imports Target.WovenServ

Public Class frmMyTask

    ''' <summary>
    ''' Service proxy used by Display to load tasks and by Save to run the save procedure.
    ''' </summary>
    Private obj As New Target.WovenServ.WovenService
    Private WDs As New DataSet
    ''' <summary>
    ''' In-memory work-log history for all loaded tasks. Display replaces it with a copy or an empty
    ''' table, the workflow panel adds and removes rows, and Save sends a copy.
    ''' </summary>
    Private Wdt As New DataTable("tblTAHistoryDtl")
    ''' <summary>
    ''' Column positions in grduser. Literal column numbers elsewhere in this form use the same
    ''' positions, for example 7 is the status column and 5 the actual date.
    ''' </summary>
    Const ColStatusLabel As Integer = 1
    Const ColTaskName As Integer = 2
    Const ColPlannedDate As Integer = 3
    Const ColWorkFlow As Integer = 4
    Const ColActulDate As Integer = 5
    Const ColDays As Integer = 6
    Const ColStatus As Integer = 7
    Const ColUserName As Integer = 8
    Const ColStyle As Integer = 9
    Const ColOrderno As Integer = 10
    Const ColBuyer As Integer = 11
    Const ColPurpose As Integer = 12

    Dim OSDateFormat As String = "dd/MM/yyyy"
    ''' <summary>
    ''' Month-first text form that LoadUserDetailValues writes into ActualDt.
    ''' </summary>
    Dim sqlDateFormat As String = "MM/dd/yyyy"
    ''' <summary>
    ''' Column positions in GrdWork: 1 holds the entry date, 2 the work description.
    ''' </summary>
    Const ColWorkDate As Integer = 1
    Const ColWorkDesc As Integer = 2

    ''' <summary>
    ''' Full DataSet from the last Display. LoadUserDetailValues and grduser_LeaveRow read
    ''' tblTAUserDtl row n-1 for grid row n, so the grid rows must stay in the table's order.
    ''' </summary>
    Dim tds As DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Opens the user search seeded with the typed text; only a confirmed pick stores the id in
    ''' txtUser.Tag and the name in txtUser.Text, and then the task list is reloaded for that user.
    ''' </summary>
    Sub UserHelp(Optional ByVal Start As String = "")
        Dim obj As New clsGblSearch
        Dim objResult As clsGblSearch.UsersType

        With obj
            objResult = .UsersHelp(Start, 1, "Y", "Users Help")
            If objResult.Ret Then
                txtUser.Tag = objResult.userid
                txtUser.Text = objResult.UserName
                Display()

            End If
        End With
    End Sub

    ''' <summary>
    ''' Resets the header fields and sets grduser.MaxRows to 0, which empties the task grid; Display
    ''' calls it first so nothing from the previous user remains.
    ''' </summary>
    Sub ClearControls()

        txtCompany.Text = ""
        txtCompany.Tag = ""
        txtSampDt.Text = ""

        txtBuyer.Text = ""
        txtBuyer.Tag = CInt(0)

        txtSeason.Text = ""
        txtSeason.Tag = 0

        txtCountry.Tag = CInt(0)
        txtCountry.Text = ""

        txtGarDesc.Text = ""
        txtGarDesc.Tag = CInt(0)

        txtOrderNo.Tag = CInt(0)
        txtOrderNo.Text = ""

        txtrefid.Text = ""
        txtref.Text = ""
        txtStyle.Text = ""

        txtSampDt.Value = Now
        grduser.MaxRows = 0

        txtOrderDT.Value = Now
        OptRegular.Checked = True

    End Sub

    ''' <summary>
    ''' Blanks every data cell, paints it white and sets its tag to 0. Rows and columns start at 1,
    ''' so header row 0 and header column 0 keep their contents.
    ''' </summary>
    Sub ClearGrid(ByVal GRID As AxFPSpread.AxvaSpread)
        Dim r As Integer
        Dim c As Integer
        With GRID
            For r = 1 To GRID.MaxRows
                .Row = r
                For c = 1 To GRID.MaxCols
                    .Col = c
                    .BackColor = Color.White
                    .Text = ""
                    .CellTag = 0
                Next c
            Next r
        End With
    End Sub

    ''' <summary>
    ''' Loads the tasks for the user in txtUser.Tag filtered by the status radio buttons, then fills
    ''' one grid row per task with planned and actual dates, the day difference, a status picture
    ''' and a lock on rows owned by other users.
    ''' </summary>
    Sub Display()

        ClearControls()

        Dim objResult As String
        Dim dsResult As DataSet

        Dim xmlDOc As New XmlDocument

        Try
            Dim UserId As New Target.WovenServ.SqlParameter
            Dim Status As New Target.WovenServ.SqlParameter
            UserId.ParameterName = "@UserID"
            UserId.DbType = WovenServ.DbType.Double
            ' Val returns 0 when the tag is empty or not numeric, so a blank user still makes a
            ' call, with id 0.
            UserId.Value = CInt(Val(txtUser.Tag))

            Status.ParameterName = "@Status"
            Status.DbType = WovenServ.DbType.AnsiStringFixedLength
            ' All maps to A, Completed to Y and Pending to N; with no button checked the value is
            ' left unset.
            If rbALL.Checked = True Then
                Status.Value = "A"
            ElseIf rbComp.Checked = True Then
                Status.Value = "Y"
            ElseIf rbPending.Checked = True Then
                Status.Value = "N"
            End If
            Dim params = New Target.WovenServ.SqlParameter() {UserId, Status}
            ' Any service failure shows its message and returns before the grid is filled, leaving
            ' only the cleared controls.
            objResult = obj.FillDatasetFromProcedureForTAStatusLogin("sgetMytask", UserId.Value, Status.Value).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            txtUser.Focus()
            Exit Sub
        End Try
        xmlDOc.LoadXml(objResult)
        dsResult = cnvtToDs(xmlDOc)
        ' A result with no tables means no tasks for this user and status.
        If dsResult.Tables.Count = 0 Then
            MsgBox("Task  Not Found !", MsgBoxStyle.Exclamation, Me.Text)
            txtUser.Focus()
            Exit Sub
        End If

        Dim i As Integer

        ' Tables arrive in pairs: a data table followed by a one-cell table whose first value is
        ' that data table's name. With four tables, table 0 takes its name from table 1 and table
        ' 2 from table 3; the count is expected to be even.
        For i = 0 To dsResult.Tables.Count - 1 Step 2
            dsResult.Tables(i).TableName = dsResult.Tables(i + 1).Rows(0).Item(0)
        Next

        tds = dsResult
        If dsResult.Tables.Contains("tblTAHistoryDtl") Then
            ' A copy is taken so edits in the workflow panel do not change tds; without history
            ' rows an empty table with the expected columns is built instead.
            Wdt = dsResult.Tables("tblTAHistoryDtl").Copy
        Else
            CreateTAHistoryDtlTable()
        End If

        If dsResult.Tables.Contains("tblTAUserDtl") Then
            ' The grid shows at least 20 rows unless more than nine tasks came back, in which case
            ' it has exactly one row per task. For example, 5 tasks give 20 rows, most of them
            ' empty, and 15 tasks give 15 rows.
            If dsResult.Tables("tblTAUserDtl").Rows.Count > 9 Then
                grduser.MaxRows = dsResult.Tables("tblTAUserDtl").Rows.Count
            Else
                grduser.MaxRows = 20
            End If
        End If
        Dim row As Integer
        Dim objRow As DataRow
        Dim dtActualDt As DateTime
        Dim dtPlanDt As DateTime
        Dim dt As TimeSpan
        Try


            ' If tblTAUserDtl is missing, this line throws and the Catch below shows the not-found
            ' message.
            For row = 0 To dsResult.Tables("tblTAUserDtl").Rows.Count - 1

                objRow = dsResult.Tables("tblTAUserDtl").Rows(row)

                ' Grows the grid one row at a time when the task count exceeds the rows set above.
                If grduser.MaxRows < row + 1 Then
                    grduser.MaxRows = grduser.MaxRows + 1
                End If

                grduser.Row = row + 1

                grduser.Col = 4
                ' Column 4 carries the task number in its tag; SelectWorkFlow reads it from there
                ' when the workflow button is clicked.
                grduser.CellTag = objRow.Item("TANo")
                grduser.Col = 2
                grduser.Text = objRow.Item("TrackName")
                grduser.CellTag = objRow.Item("TrackId")
                grduser.Col = 3
                dtPlanDt = CType(objRow.Item("PlannedDt"), Date)
                grduser.Text = ReturnDate(objRow.Item("PlannedDt"))
                grduser.Col = 7
                ' A completed task gets 1 in the status column and compares the planned date with
                ' the actual date. Planned minus actual of zero or fewer days shows picture 6,
                ' exactly one day shows picture 7, and more shows picture 5. For example, planned
                ' on day 10 and done on day 12 gives -2 and picture 6.
                If Trim(objRow.Item("status")) = "Y" Then
                    grduser.Text = 1
                    grduser.Col = 5
                    grduser.Text = ReturnDate(objRow.Item("ActualDt"))
                    dtActualDt = ReturnDate(objRow.Item("ActualDt"))
                    dt = dtPlanDt.Subtract(dtActualDt)
                    If dt.Days <= 0 Then
                        grduser.Col = 1
                        grduser.Row = row + 1
                        ' The picture is copied out through a bitmap stream so the cell receives
                        ' its own Image object.
                        Dim stream As New MemoryStream()
                        ImageList3.Images(6).Save(stream, ImageFormat.Bmp)
                        Dim Img As Image = Image.FromStream(stream)
                        grduser.TypePictPicture = Img
                    ElseIf dt.Days = 1 Then
                        grduser.Col = 1
                        grduser.Row = row + 1
                        Dim stream As New MemoryStream()
                        ImageList3.Images(7).Save(stream, ImageFormat.Bmp)
                        Dim Img As Image = Image.FromStream(stream)
                        grduser.TypePictPicture = Img
                    ElseIf dt.Days > 1 Then
                        grduser.Col = 1
                        grduser.Row = row + 1
                        Dim stream As New MemoryStream()
                        ImageList3.Images(5).Save(stream, ImageFormat.Bmp)
                        Dim Img As Image = Image.FromStream(stream)
                        grduser.TypePictPicture = Img
                    End If
                    grduser.Col = 6
                    grduser.Text = dt.Days

                Else
                    grduser.Text = 0
                    dt = dtPlanDt.Subtract(Now)
                    grduser.Col = 6
                    grduser.Text = dt.Days
                    If (dt.Days < 0) Then
                        grduser.Col = 1
                        grduser.Row = row + 1
                        Dim stream As New MemoryStream()
                        ImageList3.Images(6).Save(stream, ImageFormat.Bmp)
                        Dim Img As Image = Image.FromStream(stream)
                        grduser.TypePictPicture = Img

                    ElseIf (dt.Days = 0 Or dt.Days = 1) Then
                        grduser.Col = 1
                        grduser.Row = row + 1
                        Dim stream As New MemoryStream()
                        ImageList3.Images(7).Save(stream, ImageFormat.Bmp)
                        Dim Img As Image = Image.FromStream(stream)
                        grduser.TypePictPicture = Img
                    ElseIf dt.Days > 1 Then
                        grduser.Col = 1
                        grduser.Row = row + 1
                        Dim stream As New MemoryStream()
                        ImageList3.Images(5).Save(stream, ImageFormat.Bmp)
                        Dim Img As Image = Image.FromStream(stream)
                        grduser.TypePictPicture = Img
                    End If
                    grduser.Col = 5
                    grduser.Text = ""
                End If
                grduser.Col = 8
                ' Column 8 holds a number in its text and the owning user id in its tag;
                ' SelectWorkFlow and LoadUserDetailValues both read this cell.
                grduser.Text = Val(objRow.Item("Ipono"))
                grduser.CellTag = objRow.Item("UserID")
                grduser.Col = 9
                grduser.Text = objRow.Item("Style")
                grduser.Col = ColOrderno
                grduser.Text = objRow.Item("OrderNo")
                grduser.Col = ColBuyer
                grduser.Text = objRow.Item("BShCode")
                ' Tasks belonging to someone other than the logged-in user have every cell locked;
                ' Protect on the grid is what makes those locks take effect.
                If gblUserDet.intUserId <> objRow.Item("uSERid") Then
                    With grduser
                        .Protect = True
                        Dim j As Integer
                        For j = 1 To .MaxCols
                            .Row = row + 1
                            .Col = j
                            .Lock = True
                        Next
                    End With
                End If

                grduser.Col = ColPurpose
                grduser.Text = objRow.Item("Remarks")
                grduser.ForeColor = Color.Black


            Next
            ' Labels the header cell of the status picture column and returns the current cell to
            ' the first data row.
            grduser.Row = 0
            grduser.Col = 1
            grduser.Text = "Sts"
            grduser.Row = 1
            grduser.Col = 1

            txtUser.Focus()
            PnlWorkFlow.Visible = False
        Catch ex As Exception
            MsgBox("Record  Not Found !", MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one save row for each grid row whose column 2 tag is non-zero.
    ''' </summary>
    Sub LoadUserDetailValues(ByRef dt As DataTable)

        ' Current time passed through its string form; used as ActualDt when a row's actual date
        ' cell holds no valid date.
        Dim actdate As Date = CType(Now.ToString, Date)
        Dim counter As Long = 0
        Dim objSave As DataRow
        Dim i As Integer
        Dim objSpread As AxFPSpread.AxvaSpread = grduser

        With objSpread
            For i = 1 To grduser.MaxRows
                .Row = i
                .Col = 2
                ' Rows with a zero tag in column 2 are padding rows added by Display and are
                ' skipped.
                If Val(grduser.CellTag) <> 0 Then
                    objSave = dt.NewRow

                    .Col = 1
                    ' The task number comes from tds, not the grid, using the same position as the
                    ' grid row.
                    objSave.Item("TANo") = tds.Tables("tblTAUserDtl").Rows(i - 1).Item("tano")
                    .Col = 9
                    objSave.Item("TASlNo") = Val(grduser.Text)

                    .Col = 8
                    ' SlNo takes the numeric text of column 8, and UserId takes the tag of the
                    ' same cell.
                    objSave.Item("SlNo") = Val(grduser.Text)

                    .Col = 8
                    objSave.Item("UserId") = .CellTag

                    .Col = 5
                    ' A valid date typed in column 5 is parsed and rewritten month-first; anything
                    ' else falls back to the current date.
                    If IsDate(grduser.Text) Then
                        objSave.Item("ActualDt") = Format(CType(grduser.Text, Date), sqlDateFormat)
                    Else
                        objSave.Item("ActualDt") = Format(actdate, sqlDateFormat)
                    End If

                    .Col = ColPurpose
                    objSave.Item("Remarks") = grduser.Text

                    .Col = 7
                    ' A status cell value of 1 saves Y; any other value, including blank, saves N.
                    If Val(grduser.Text) = 1 Then
                        objSave.Item("Status") = "Y"
                    Else
                        objSave.Item("Status") = "N"
                    End If
                    dt.Rows.Add(objSave)

                End If
            Next

        End With
    End Sub

    ''' <summary>
    ''' Builds the schema that LoadUserDetailValues fills. Its column names must match the items set
    ''' there, and the table name becomes the element name for each row in the saved XML.
    ''' </summary>
    Function CreateUserDetailTable() As DataTable

        Dim dtTbl As New DataTable("tblTAUserDtl")
        With dtTbl
            .Columns.Add("TANo", Type.GetType("System.Int32"))
            .Columns.Add("TASlNo", Type.GetType("System.Int32"))
            .Columns.Add("SlNo", Type.GetType("System.Int32"))
            .Columns.Add("UserId", Type.GetType("System.Int32"))
            .Columns.Add("ActualDt", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("Status", Type.GetType("System.String"))
        End With
        Return dtTbl
    End Function

    ''' <summary>
    ''' Sends one XML document holding every task row of the grid plus the whole work-log table. The
    ''' track and task numbers come from whichever task's workflow panel and row were opened last,
    ''' and are 0 if none was. A failure shows its message and skips the success message.
    ''' </summary>
    Sub Save()

        Dim Ds As New DataSet("Root")
        Dim objResult As String

        Try

            Dim dtTbl As DataTable = CreateUserDetailTable()
            LoadUserDetailValues(dtTbl)
            Ds.Tables.Add(dtTbl)
            ' A DataTable can belong to only one DataSet, so adding a copy keeps Wdt free to be
            ' added again on the next save.
            Dim TaHisty As DataTable = Wdt.Copy
            Ds.Tables.Add(TaHisty)
            Dim doc As New WovenServ.SqlParameter
            Dim User As New WovenServ.SqlParameter
            Dim Track As New WovenServ.SqlParameter
            Dim Ta As New WovenServ.SqlParameter
            doc.ParameterName = "@doc"
            doc.DbType = WovenServ.DbType.AnsiStringFixedLength
            ' GetXml writes a Root element containing one element per row, named after its table,
            ' with one child per column.
            doc.Value = Ds.GetXml()

            User.ParameterName = "@UserID"
            User.DbType = WovenServ.DbType.Double
            User.Value = Val(txtUser.Tag)

            Track.ParameterName = "@TrackID"
            Track.DbType = WovenServ.DbType.Double
            Track.Value = Val(txtTaskName.Tag)

            Ta.ParameterName = "@TaNo"
            Ta.DbType = WovenServ.DbType.Double
            Ta.Value = Val(txtSampNo.Text)

            Dim params = New Target.WovenServ.SqlParameter() {doc, User, Track, Ta}
            objResult = obj.EcecuteProcedure("sSaveUpdateMyTask", params)
        Catch ex As Exception
            objResult = ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        MsgBox("Record Saved!", MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>
    ''' Returns the date part of a value with no time of day. Text longer than ten characters is cut
    ''' to its first ten, then year, month and day are joined as a zero-padded year/month/day
    ''' string; for example, month 3 and day 5 become 03 and 05. That string is then converted back
    ''' to Date on return.
    ''' </summary>
    Private Function ReturnDate(ByVal inputDate) As Date
        If Len(inputDate) > 10 Then
            inputDate = Microsoft.VisualBasic.Left(inputDate, 10)
        End If
        ReturnDate = Year(inputDate) & "/" & IIf(Month(inputDate) < 10, "0" & Month(inputDate), Month(inputDate)) _
          & "/" & IIf(Day(inputDate) < 10, "0" & Day(inputDate), Day(inputDate))
    End Function

    ''' <summary>
    ''' Buttons are told apart by their Tag text. Help reloads the list, and Mode asks before
    ''' discarding changes, then clears the form and lets another user be entered.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim Button As ToolBarButton = e.Button
        Select Case Button.Tag
            Case "Exit"
                Me.Close()

            Case "Save"
                Save()

            Case "Help"
                Display()

            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    ClearControls()
                    txtUser.Enabled = True
                    txtUser.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Starts on the logged-in user with pending tasks. The user box stays editable only when the
    ''' tbhelp control is visible.
    ''' </summary>
    Private Sub frmMyTask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.tbhelp.Visible = False Then
            txtUser.Enabled = False
        End If
        txtUser.Tag = gblUserDet.intUserId
        txtUser.Text = gblUserDet.strUserName
        rbPending.Checked = True
        Display()
        PnlWorkFlow.Visible = False
    End Sub

    ''' <summary>
    ''' Enter or F2 in the user box opens the user search, seeded with whatever text is already
    ''' typed.
    ''' </summary>
    Private Sub txtSampNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUser.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If txtUser.Text = "" Then
                UserHelp("")
            Else
                UserHelp(txtUser.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The column 4 button opens the work log for the active row. On task rows, setting status to 1
    ''' fills an empty actual date with today in day-first form, and clearing it blanks the actual
    ''' date. The workflow check runs before the padding-row check.
    ''' </summary>
    Private Sub grduser_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ButtonClickedEvent) Handles grduser.ButtonClicked
        If grduser.ActiveCol = 4 Then
            SelectWorkFlow()
        End If
        grduser.Row = e.row
        grduser.Col = 2
        If Val(grduser.CellTag) = 0 Then
            Exit Sub
        End If
        If e.col = ColStatus Then
            grduser.Row = e.row
            grduser.Col = e.col
            If Val(grduser.Text) = 1 Then
                grduser.Row = e.row
                grduser.Col = 5
                If Not IsDate(grduser.Text) Then
                    grduser.Text = Format(Now, "dd/MM/yyyy")
                    grduser.Focus()
                End If
            Else
                grduser.Row = e.row
                grduser.Col = 5
                grduser.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' On leaving the actual date cell of a task row, recomputes the day difference and the status.
    ''' A valid date sets status 1 and planned minus actual; anything else clears the cell, sets
    ''' status 0 and uses planned minus Now.
    ''' </summary>
    Private Sub grduser_LeaveCell(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_LeaveCellEvent) Handles grduser.LeaveCell
        grduser.Row = e.row
        grduser.Col = 2
        If Val(grduser.CellTag) = 0 Then Exit Sub
        Dim dtActualDt As DateTime
        grduser.Row = e.row
        grduser.Col = 3
        Dim dtPlanDt As DateTime = CType(grduser.Text, Date)
        If e.col = 5 Then
            grduser.Col = 5
            If IsDate(grduser.Text) Then
                dtActualDt = CType(grduser.Text, Date)
                grduser.Col = 7
                grduser.Text = 1 'set flag true if actual marked N 1
                Dim dt As TimeSpan = dtPlanDt.Subtract(dtActualDt)
                grduser.Col = 6
                grduser.Text = dt.Days
            Else
                Dim dt As TimeSpan = dtPlanDt.Subtract(Now)
                grduser.Col = 6
                grduser.Text = dt.Days
                grduser.Col = 5
                grduser.Text = ""
                grduser.Col = 7
                grduser.Text = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves through the editable cells in the order actual date, status, remarks, then the
    ''' actual date on the next row; from any other column it jumps to the actual date on the same
    ''' row.
    ''' </summary>
    Private Sub grduser_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grduser.KeyDownEvent
        If e.keyCode = Keys.Enter Then
            If grduser.Col = 5 Then
                grduser.CtlEditMode = True
                grduser.Col = 7
                grduser.Row = grduser.ActiveRow
            ElseIf grduser.Col = 7 Then
                grduser.CtlEditMode = True
                grduser.Row = grduser.ActiveRow
                grduser.Col = ColPurpose
                grduser.Row = grduser.ActiveRow
            ElseIf grduser.Col = ColPurpose Then
                grduser.CtlEditMode = True
                grduser.Row = grduser.ActiveRow + 1
                grduser.Col = 5
            Else
                grduser.CtlEditMode = True
                grduser.Row = grduser.ActiveRow
                grduser.Col = 5
            End If
            grduser.Focus()
        End If
    End Sub
#Region "WorkFlow"
    ''' <summary>
    ''' Reads the user name and id from column 8, the task name and id from column 2 and the task
    ''' number from the column 4 tag of the active row, then opens the work log for them.
    ''' </summary>
    Private Function SelectWorkFlow()
        With grduser
            If grduser.ActiveCol = 4 Then
                Dim TaskName As String
                Dim UserName As String
                Dim intTrackId As Integer, intuserid As Integer, intTANo As Integer
                grduser.Row = grduser.ActiveRow
                grduser.Col = 8
                UserName = Trim(grduser.Text)
                intuserid = grduser.CellTag
                grduser.Col = 2
                TaskName = Trim(grduser.Text)
                intTrackId = grduser.CellTag
                grduser.Col = 4
                intTANo = Val(grduser.CellTag)
                LoadWorkFlow(intTrackId, TaskName, intuserid, UserName, intTANo)
            End If
        End With
    End Function

    ''' <summary>
    ''' Shows the work-log entries in Wdt for one task and user. Only entries dated gDate get an
    ''' editable multi-line description; older ones are read-only. The track and user ids stored in
    ''' the text box tags here are the keys that Save and the BtnOk path read later, while the task
    ''' number those paths use comes from txtSampNo.
    ''' </summary>
    Private Function LoadWorkFlow(ByVal TrackId As Integer, ByVal TaskName As String, ByVal Userid As Integer, ByVal UserName As String, ByVal intTANo As Integer)

        ' Setting MaxRows to 0 clears the previous task's entries; with no matching rows, the
        ' panel opens on an empty grid.
        GrdWork.MaxRows = 0
        txtTaskName.Tag = TrackId
        txtTaskName.Text = TaskName
        txtIpoNo.Tag = Userid
        txtIpoNo.Text = UserName

        PnlWorkFlow.Visible = True
        Dim arrRows() As DataRow
        With Wdt
            ' For example, track 12, user 3 and task 40 give the filter "TrackId= '12' And UserId=
            ' '3' And TANo= 40".
            arrRows = .Select("TrackId= '" & TrackId & "' And UserId= '" & Userid & "' And TANo= " & Val(intTANo))
        End With
        Dim row As Integer
        If arrRows.Length > 0 Then
            GrdWork.MaxRows = arrRows.Length
            For row = 0 To arrRows.Length - 1
                GrdWork.Row = row + 1
                GrdWork.Col = 1
                GrdWork.Text = ReturnDate(arrRows(row).Item("WorkDDt"))
                GrdWork.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                If ReturnDate(arrRows(row).Item("WorkDDt")) = CDate(gDate) Then
                    GrdWork.Col = 2
                    GrdWork.Text = arrRows(row).Item("Workdesc")
                    GrdWork.CellType = FPSpread.CellTypeConstants.CellTypeEdit
                    GrdWork.TypeEditMultiLine = True
                Else
                    GrdWork.Col = 2
                    GrdWork.Text = arrRows(row).Item("Workdesc")
                    GrdWork.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                End If
            Next
            PnlWorkFlow.Visible = True
            PnlWorkFlow.BringToFront()
        End If

    End Function

    ''' <summary>
    ''' Empty work-log table used when Display received no history. Its column names must match
    ''' those read by LoadWorkFlow and written by LoadworkDetailValues: WorkDDt keeps the text shown
    ''' in the grid and WorkDt the DtToYMD form.
    ''' </summary>
    Public Function CreateTAHistoryDtlTable()
        Wdt = New DataTable("tblTAHistoryDtl")
        With Wdt
            .Columns.Add("TANo", Type.GetType("System.Int64"))
            .Columns.Add("TrackId", Type.GetType("System.Int64"))
            .Columns.Add("Userid", Type.GetType("System.Int64"))
            .Columns.Add("WorkDt", Type.GetType("System.String"))
            .Columns.Add("WorkDDt", Type.GetType("System.String"))
            .Columns.Add("Workdesc", Type.GetType("System.String"))
            .Columns.Add("Slno", Type.GetType("System.Int64"))
        End With
    End Function

    ''' <summary>
    ''' Appends one Wdt row for each GrdWork row, keyed by the current task, track and user, with
    ''' Slno numbering the rows 1 to n in grid order. An exception on one row, such as a date that
    ''' cannot be converted, stops the loop and keeps the rows already added.
    ''' </summary>
    Private Function LoadworkDetailValues()
        Dim actdate As Date = CType(Now.ToString, Date)
        Dim counter As Long = 0
        Dim objSave As DataRow
        Dim i As Integer
        With GrdWork
            Try
                For i = 1 To GrdWork.MaxRows

                    objSave = Wdt.NewRow
                    objSave.Item("TANo") = Val(txtSampNo.Text)
                    objSave.Item("TrackId") = Val(txtTaskName.Tag)
                    objSave.Item("Userid") = Val(txtIpoNo.Tag)
                    .Row = i
                    .Col = 1
                    objSave.Item("WorkDDt") = Trim(.Text)
                    .Col = 1
                    objSave.Item("WorkDt") = DtToYMD(CDate(.Text))
                    .Col = 2
                    objSave.Item("Workdesc") = Trim(.Text)
                    objSave.Item("Slno") = i
                    Wdt.Rows.Add(objSave)

                Next


            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End With
    End Function

    ''' <summary>
    ''' Checks that each work-log row's date, in DtToYMD form, equals gDate; at the first mismatch
    ''' it shows a message, focuses that cell and stops checking.
    ''' </summary>
    Private Function Valid_To_Save() As Boolean
        Dim Dt As String
        Dim i As Integer
        With GrdWork
            Try
                For i = 1 To GrdWork.MaxRows
                    .Row = i
                    .Col = 1
                    Dt = DtToYMD(CDate(.Text))
                    If Dt <> gDate Then
                        MsgBox("Please Enter Current Date", MsgBoxStyle.Critical, Me.Text)
                        GrdWork.Visible = True
                        .SetActiveCell(1, i)
                        .Focus()
                        Exit Function
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)

            End Try
        End With
    End Function

    ''' <summary>
    ''' Removes the current task's existing work-log rows from Wdt so the grid's rows can replace
    ''' them. AcceptChanges after each Delete removes the row from Wdt.Rows outright instead of
    ''' leaving it marked deleted.
    ''' </summary>
    Private Function DeleteSubGridRows()
        Dim row() As DataRow
        Dim i As Integer
        Try
            PnlWorkFlow.Visible = True
            If Wdt.Rows.Count = 0 Then
                Exit Function
            End If
            i = Wdt.Rows.Count - 1
            With Wdt
                row = .Select("TrackId= '" & Val(txtTaskName.Tag) & "' And UserId= '" & Val(txtIpoNo.Tag) & "' And TANo= '" & Val(txtSampNo.Text) & "'")
                If row.Length > 0 Then
                    Dim n As Integer
                    For n = 0 To row.Length - 1
                        row(n).Delete()
                        Wdt.AcceptChanges()
                    Next
                End If

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' The order matters: old rows are removed before the grid rows are added, so the task ends
    ''' with exactly the grid's entries; the other way round would delete the new rows too.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        DeleteSubGridRows()
        LoadworkDetailValues()

        PnlWorkFlow.Visible = False
    End Sub
#End Region

    Private Sub txtIpoNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpoNo.TextChanged

    End Sub

    ''' <summary>
    ''' Closes the panel without copying GrdWork into Wdt; reopening the task rebuilds the grid from
    ''' Wdt.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        PnlWorkFlow.Visible = False
    End Sub

    ''' <summary>
    ''' Adds a work-log row at the end when the last row is active, otherwise inserts one at the
    ''' active row. The new row is dated gDate with a read-only date and an editable multi-line
    ''' description.
    ''' </summary>
    Private Sub addbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addbtn.Click
        If Not GrdWork.Enabled Then
            Exit Sub
        End If
        If GrdWork.ActiveRow = GrdWork.MaxRows Then
            GrdWork.MaxRows = GrdWork.MaxRows + 1
            GrdWork.Row = GrdWork.MaxRows
        Else
            GrdWork.MaxRows = GrdWork.MaxRows + 1
            GrdWork.InsertRows(GrdWork.ActiveRow, 1)
            GrdWork.Row = GrdWork.ActiveRow
            GrdWork.Focus()
        End If
        GrdWork.Col = 1
        GrdWork.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
        GrdWork.Text = gDate
        If GrdWork.Text = gDate Then
            GrdWork.Col = 2
            GrdWork.CellType = FPSpread.CellTypeConstants.CellTypeEdit
            GrdWork.TypeEditMultiLine = True
        Else
            GrdWork.Col = 2
            GrdWork.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
        End If
    End Sub

    ''' <summary>
    ''' Removes the active work-log row and shrinks the grid by one; an empty grid is left alone.
    ''' </summary>
    Private Sub delbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delbtn.Click
        If Not GrdWork.Enabled Then
            Exit Sub
        End If
        If GrdWork.MaxRows = 0 Then
            Exit Sub
        End If
        Delete_Row(GrdWork.ActiveRow, GrdWork, 1)
        GrdWork.MaxRows = GrdWork.MaxRows - 1
        GrdWork.Row = GrdWork.ActiveRow
        GrdWork.Focus()
    End Sub

    Private Sub txtrefid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtrefid.TextChanged

    End Sub

    Private Sub grduser_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ClickEvent) Handles grduser.ClickEvent

    End Sub

    ''' <summary>
    ''' On moving to another task row, copies that task's header fields from tds into the text
    ''' boxes, which also sets txtSampNo for Save and the work-log code. It then recomputes the day
    ''' difference and status of the row being left, in the same way as grduser_LeaveCell.
    ''' </summary>
    Private Sub grduser_LeaveRow(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_LeaveRowEvent) Handles grduser.LeaveRow
        If tds.Tables.Count > 0 Then
            If e.newRow <= tds.Tables(0).Rows.Count Then
                Dim objRow As DataRow = tds.Tables("tblTAUserDtl").Rows(e.newRow - 1)

                txtSampNo.Text = objRow("TANo")
                txtSampDt.Text = objRow("TADt")
                txtCompany.Tag = objRow("CompanyId")
                txtCompany.Text = objRow("Company")
                txtCountry.Tag = objRow("CountryId")
                txtCountry.Text = objRow("Country")
                txtBuyer.Tag = objRow("BuyerId")
                txtBuyer.Text = objRow("Buyer")
                txtOrderNo.Text = objRow("OrderNo")
                txtStyle.Text = objRow("Style")
                txtref.Text = objRow("Reference")
                txtrefid.Text = objRow("RefId")
                txtOrderDT.Value = objRow("RefDt")
                txtGarDesc.Tag = objRow("GarmentId")
                txtGarDesc.Text = objRow("Garment")
                txtSeason.Tag = objRow("SeasonId")
                txtSeason.Text = objRow("Season")
                ' Type codes E, S, O and R select the matching radio button; any other code leaves
                ' the selection unchanged.
                Select Case objRow("Type")
                    Case "E"
                        optEnquiry.Checked = True
                    Case "S"
                        optSample.Checked = True
                    Case "O"
                        OptOthers.Checked = True
                    Case "R"
                        OptRegular.Checked = True
                End Select

            End If
            grduser.Row = e.row
            grduser.Col = 2
            If Val(grduser.CellTag) = 0 Then
                Exit Sub
            End If
            Dim dtActualDt As DateTime
            grduser.Col = 3
            Dim dtPlanDt As DateTime = CType(grduser.Text, Date)
            grduser.Col = 5
            If IsDate(grduser.Text) Then
                grduser.Col = 7
                grduser.Text = 1
                grduser.Col = 5
                dtActualDt = CType(grduser.Text, Date)
                Dim dt As TimeSpan = dtPlanDt.Subtract(dtActualDt)

                grduser.Col = 6
                grduser.Text = dt.Days

            Else
                Dim dt As TimeSpan = dtPlanDt.Subtract(Now)
                grduser.Col = 6
                grduser.Text = dt.Days
                grduser.Col = 5
                grduser.Text = ""
                grduser.Col = 7
                grduser.Text = 0
            End If
        End If
    End Sub

    Private Sub grduser_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grduser.Advance

    End Sub
    Private Sub PnlWorkFlow_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlWorkFlow.Paint

    End Sub

    Private Sub grduser_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grduser.LostFocus

    End Sub
End Class
