Imports System.Data.SqlClient
Imports System.Text
''' <summary>
''' Form that edits task lists in one of two modes, chosen by its Tag. With Tag "T&amp;A-Templates"
''' it edits one named template in grdGeneral. Otherwise it loads and saves four task grids whose
''' rows carry a one-letter Type. In every grid, column 1 holds the task name with its TrackID in
''' CellTag, column 2 the days, and column 3 the dependency name with its ID in CellTag. Template
''' rows add a group flag in column 4 and a user list in column 5.
''' </summary>
Public Class frmTrackAssignment
    '' Regular            Sample         Enquiry

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Service instance shared by Display and Save. Load sets its Timeout, and TATemplateReport
    ''' replaces it with a new instance.
    ''' </summary>
    Private obj As New Target.WovenServ.WovenService
    Private dtDetailtbl As System.Data.DataTable

    ''' <summary>
    ''' Current toolbar mode: "New", "Edit", "Delete", or "" when idle. It decides the duplicate
    ''' check in Valid_To_Save, whether enable() unlocks the grid, how template help behaves, and
    ''' the transaction type written by HistorySave.
    ''' </summary>
    Private OpType As String
    Private strSaveProcedure As String = "vSaveTATemplates"
    ''' <summary>
    ''' Last filled row in grdRegular, grdEnquiry, grdSample and grdGeneral. Display only increments
    ''' these, while DisplayTATemplate sets gc back to 0 before refilling grdGeneral.
    ''' </summary>
    Private rc, ec, sc, gc As Long

    ''' <summary>
    ''' Holds one "Users" table whose rows are added in the same order as the ChkLstUser items, so
    ''' the same index names the same user in both.
    ''' </summary>
    Private UserS As DataSet = New DataSet

    ''' <summary>
    ''' Fills the four grids from the service's track-assignment XML, routing each row by its Type
    ''' letter; rows with any other Type are skipped. A grid grows by one row when its counter
    ''' reaches MaxRows. For example, with MaxRows 3 the third "R" row sets rc to 3 and MaxRows to
    ''' 4, so a blank row stays below the last filled one.
    ''' </summary>
    Public Sub Display()
        Dim ds As New DataSet
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim i As Integer
        Try
            ' In template mode the document is left empty; Load only calls this method in the
            ' other mode.
            If Me.Tag <> "T&A-Templates" Then
                xmlDoc.LoadXml(obj.GetTaskAssignMent().OuterXml)
            End If
            ds = modCommon.cnvtToDs(xmlDoc)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        ' A converted result with no tables is treated as no records, and the grids are left
        ' untouched.
        If ds.Tables.Count = 0 Then
            MsgBox("Records Not Found !", MsgBoxStyle.Exclamation, Text)
        Else
            With ds.Tables(0)
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    Select Case .Rows(i)("Type")
                        Case "R"
                            rc += 1
                            If rc >= grdRegular.MaxRows Then grdRegular.MaxRows = grdRegular.MaxRows + 1
                            grdRegular.Col = 1
                            grdRegular.Row = rc
                            grdRegular.CellTag = .Rows(i)("TrackID")
                            grdRegular.Text = .Rows(i)("TrackName")
                            grdRegular.Col = 2
                            grdRegular.Row = rc
                            grdRegular.Text = .Rows(i)("Days")
                            grdRegular.Col = 3
                            grdRegular.Row = rc
                            grdRegular.CellTag = .Rows(i)("DependID")
                            grdRegular.Text = .Rows(i)("Depend")
                        Case "S"
                            sc += 1
                            If sc >= grdSample.MaxRows Then grdSample.MaxRows = grdSample.MaxRows + 1
                            grdSample.Col = 1
                            grdSample.Row = sc
                            grdSample.CellTag = .Rows(i)("TrackID")
                            grdSample.Text = .Rows(i)("TrackName")
                            grdSample.Col = 2
                            grdSample.Row = sc
                            grdSample.Text = .Rows(i)("Days")
                            grdSample.Col = 3
                            grdSample.Row = sc
                            grdSample.CellTag = .Rows(i)("DependID")
                            grdSample.Text = .Rows(i)("Depend")
                        Case "E"
                            ec += 1
                            If ec >= grdEnquiry.MaxRows Then grdEnquiry.MaxRows = grdEnquiry.MaxRows + 1
                            grdEnquiry.Col = 1
                            grdEnquiry.Row = ec
                            grdEnquiry.CellTag = .Rows(i)("TrackID")
                            grdEnquiry.Text = .Rows(i)("TrackName")
                            grdEnquiry.Col = 2
                            grdEnquiry.Row = ec
                            grdEnquiry.Text = .Rows(i)("Days")
                            grdEnquiry.Col = 3
                            grdEnquiry.Row = ec
                            grdEnquiry.CellTag = .Rows(i)("DependID")
                            grdEnquiry.Text = .Rows(i)("Depend")
                        Case "G"
                            gc += 1
                            If gc >= grdGeneral.MaxRows Then grdGeneral.MaxRows = grdGeneral.MaxRows + 1
                            grdGeneral.Col = 1
                            grdGeneral.Row = gc
                            grdGeneral.CellTag = .Rows(i)("TrackID")
                            grdGeneral.Text = .Rows(i)("TrackName")
                            grdGeneral.Col = 2
                            grdGeneral.Row = gc
                            grdGeneral.Text = .Rows(i)("Days")
                            grdGeneral.Col = 3
                            grdGeneral.Row = gc
                            grdGeneral.CellTag = .Rows(i)("DependID")
                            grdGeneral.Text = .Rows(i)("Depend")
                    End Select
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked button's Tag; frmTrackAssignment_KeyDown also calls this for
    ''' function keys. Disable() unlocks the entry controls and enable() locks them.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Try
            With e.Button
                Select Case .Tag
                    Case "Add"
                        OpType = "New"
                        modCommon.ToolbarWhenAdd(tbrGeneral)
                        txtdays.Focus()
                        Disable()
                    Case "Save"
                        ' When validation fails, the form stays in its current mode so the user
                        ' can correct the input.
                        If Not Valid_To_Save() Then
                            Exit Sub
                        End If
                        ' In the non-template mode Save never assigns its result. This test then
                        ' sees Nothing, which is treated as False, so the toolbar and grids are
                        ' left as they are.
                        If Save() Then
                            modCommon.ToolbarWhenLoad(tbrGeneral)
                            clear()
                            Disable()
                            OpType = ""
                        End If
                    Case "Edit"
                        OpType = "Edit"
                        modCommon.ToolbarWhenAdd(tbrGeneral)
                        Disable()
                    ' Delete reuses Save with OpType "Delete", sending the current grid rows and
                    ' the template key to the service. OpType is cleared whether or not the call
                    ' succeeded.
                    Case "Delete"
                        If MsgBox("    Do you want to delete ?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                        OpType = "Delete"
                        If Save() Then
                            MsgBox("Record Deleted", MsgBoxStyle.Information, Text)
                            modCommon.ToolbarWhenLoad(tbrGeneral)
                            clear()
                        End If
                        OpType = ""
                    Case "Mode"
                        If MsgBox("       Do you want to Cancel ?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                        clear()
                        modCommon.ToolbarWhenLoad(tbrGeneral)
                        OpType = ""
                    Case "Exit"
                        Close()
                    Case "Help"
                        ' Opens the template picker for the key in txtdays, then locks the key,
                        ' group and grid through enable().
                        TATemplateHelp(Trim(txtdays.Text), "")
                        enable()
                    Case "Print"
                        Me.Cursor = Cursors.WaitCursor
                        TATemplateReport()
                        Me.Cursor = Cursors.Default
                End Select
            End With
        Catch ex As Exception
            ' Restores the cursor here as well, so a failing report does not leave the wait cursor
            ' showing.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try
    End Sub

    ''' <summary>
    ''' F2 (key code 113) opens a picker for the active cell of whichever grid raised the event.
    ''' Backspace (8) and Delete (46) clear that cell's text and its CellTag ID. In column 1, tasks
    ''' already listed in that grid are left out of the picker. In column 5 of grdGeneral, the user
    ''' panel opens instead of the picker.
    ''' </summary>
    Private Sub GridHelp(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles grdRegular.KeyDownEvent, grdEnquiry.KeyDownEvent, grdSample.KeyDownEvent, grdGeneral.KeyDownEvent
        Dim StrDefText As String, strIds As String
        Dim lngCol, lngRow As Long
        Dim frm As frmHelp
        Dim i As Integer
        With CType(sender, AxFPSpreadADO.AxfpSpread)
            lngRow = .ActiveRow
            lngCol = .ActiveCol
            .Col = lngCol
            .Row = lngRow
            ' The current cell text becomes the picker's default search text.
            If Val(.ActiveRow) <> 0 Then StrDefText = Trim(.Text)
            If e.keyCode = 113 Then
                ' The user panel opens only once a task has been picked in column 1 of the same
                ' grdGeneral row.
                If grdGeneral.ActiveCol = 5 Then
                    grdGeneral.Col = 1
                    If Val(.CellTag) > 0 Then
                        UserListOnLoad(grdGeneral.ActiveRow)
                    Else
                        MsgBox("Select the Task", MsgBoxStyle.Information, Text)
                        grdGeneral.Focus()
                        Exit Sub
                    End If
                Else
                    ' Two picker columns: the task name shown at width 120, and the ID at width 0.
                    modHelp.StrColName = New Object(1) {}
                    modHelp.StrColCap = New Object(1) {}
                    modHelp.StrColWidth = New Object(1) {}
                    modHelp.StrColName(0) = "TrackName"
                    modHelp.StrColName(1) = "TrackId"
                    modHelp.StrColCap(0) = "TrackName"
                    modHelp.StrColCap(1) = "TrackId"
                    modHelp.StrColWidth(0) = 120
                    modHelp.StrColWidth(1) = 0
                    If .ActiveCol = 1 Then
                        .Col = 1
                        ' Collects the IDs already present in column 1. For example, tags 5 and 7
                        ' build ", 5, 7)", so the query ends "not in(0 , 5, 7)". The leading 0
                        ' keeps the list valid when no IDs exist, giving "not in(0 )".
                        For i = 1 To .MaxRows
                            .Row = i
                            If Val(.CellTag) <> 0 Then
                                strIds = strIds + ", " + Val(.CellTag).ToString()
                            End If
                        Next
                        strIds &= ")"
                    End If
                    If .ActiveCol = 1 Then
                        modHelp.HelpQry = " Select TrackName,TrackID from tblTrackMst where trackid not in(0 " & strIds
                    Else
                        modHelp.HelpQry = " Select TrackName,TrackID from tblTrackMst "
                    End If
                    frm = New frmHelp
                    Try
                        If frm.PopulateControls(0, "Task Master", 1, StrDefText, True) Then frm.ShowDialog()
                        ' The chosen row arrives in modHelp.HelpDT; an empty table leaves the cell
                        ' unchanged. Columns 1 and 3 both store the name in Text and the ID in
                        ' CellTag.
                        If modHelp.HelpDT.Rows.Count <> 0 Then
                            If .ActiveCol = 1 Then
                                .Col = lngCol
                                .Row = lngRow
                                .Text = modHelp.HelpDT.Rows(0)("TrackName")
                                .CellTag = modHelp.HelpDT.Rows(0)("TrackId")
                            ElseIf .ActiveCol = 3 Then
                                .Col = 3
                                .Row = lngRow
                                .Text = modHelp.HelpDT.Rows(0)("TrackName")
                                .CellTag = modHelp.HelpDT.Rows(0)("TrackId")
                            End If
                        End If
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                End If
            End If
            ' Text and CellTag are cleared together, so FillTaskData, which skips rows whose
            ' column-1 tag is 0, drops a row whose task was cleared.
            If e.keyCode = 8 Or e.keyCode = 46 Then
                .Col = lngCol
                .Row = lngRow
                .Text = ""
                .CellTag = 0
            End If
        End With
    End Sub

    Private Sub frmTrackAssignment_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

    Private Sub frmTrackAssignment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Template mode shows only the General tab, renamed "T&A Template", plus the template
        ' panel. Otherwise every button among the first eight is hidden except indexes 4 and 7,
        ' and the grids are loaded at once.
        If Me.Tag = "T&A-Templates" Then
            tctask.SelectedTab = General
            tctask.TabPages.Remove(tpEnquiry)
            tctask.TabPages.Remove(tpregular)
            tctask.TabPages.Remove(tpSample)
            tctask.TabPages(0).Text = "T&A Template"
            PanelTemplate.Visible = True
            modCommon.ToolbarWhenLoad(tbrGeneral)
        Else
            tbrGeneral.Buttons(0).Visible = False
            tbrGeneral.Buttons(1).Visible = False
            tbrGeneral.Buttons(2).Visible = False
            tbrGeneral.Buttons(3).Visible = False
            tbrGeneral.Buttons(4).Visible = True
            tbrGeneral.Buttons(5).Visible = False
            tbrGeneral.Buttons(6).Visible = False
            tbrGeneral.Buttons(7).Visible = True
            PanelTemplate.Visible = False
            ' Set on the shared instance before Display makes its service call.
            obj.Timeout = -1
            Display()
        End If
        ' The user table and checklist are built in both modes, after Display. grdGeneral starts
        ' locked until Add, Edit or a repeat template load unlocks it.
        CreateUserS()
        GetUsers()
        grdGeneral.Enabled = False
    End Sub

    ''' <summary>
    ''' Schema of the rows sent to the service. Save places this table in a DataSet named "Root", so
    ''' GetXml yields a Root element holding one TrackAssign element per row.
    ''' </summary>
    Public Function CreateTaskTable() As DataTable
        Dim dt As New DataTable("TrackAssign")
        dt.Columns.Add(New DataColumn("TrackID", Type.GetType("System.Int32")))
        dt.Columns.Add(New DataColumn("Slno", Type.GetType("System.Int32")))
        dt.Columns.Add(New DataColumn("Type", Type.GetType("System.String")))
        dt.Columns.Add(New DataColumn("Days", Type.GetType("System.Int32")))
        dt.Columns.Add(New DataColumn("DependID", Type.GetType("System.Int32")))
        dt.Columns.Add(New DataColumn("TaskGroup", Type.GetType("System.String")))
        dt.Columns.Add(New DataColumn("TemplateGroup", Type.GetType("System.String")))
        dt.Columns.Add(New DataColumn("UserList", Type.GetType("System.String")))
        Return dt
    End Function

    ''' <summary>
    ''' Copies filled grid rows into DT, skipping any row whose column-1 CellTag is 0. Kept rows are
    ''' numbered 1, 2, 3… within each grid; for example, filled rows 1 and 3 get Slno 1 and 2.
    ''' </summary>
    Public Sub FillTaskData(ByRef DT As DataTable)
        Dim intSlno As Integer
        ' In template mode, Type holds the template key from txtdays instead of a letter. That is
        ' why the template help queries exclude the letters E, G, R and S.
        If Me.Tag = "T&A-Templates" Then
            With grdGeneral
                intSlno = 0
                For i As Integer = 1 To grdGeneral.MaxRows
                    .Row = i
                    .Col = 1
                    If Val(.CellTag) <> 0 Then
                        intSlno += 1
                        Dim dr As DataRow = DT.NewRow
                        dr("TrackID") = Val(.CellTag)
                        dr("Type") = Trim(txtdays.Text)
                        dr("TemplateGroup") = Trim(txtCPGroup.Text)
                        dr("Slno") = intSlno
                        .Row = i
                        .Col = 2
                        dr("Days") = Val(.Text)
                        .Row = i
                        .Col = 3
                        dr("DependID") = Val(.CellTag)
                        .Col = 4
                        ' A column-4 value of "1" is stored as TaskGroup "C", and anything else as
                        ' "D". DisplayTATemplate maps "D" back to "0" and every other value to
                        ' "1".
                        If .Text = "1" Then
                            dr("TaskGroup") = "C"
                        Else
                            dr("TaskGroup") = "D"
                        End If
                        .Col = 5
                        ' The column-5 tag is the comma-separated user ID list built by
                        ' UserListOnClose.
                        dr("UserList") = Trim(.CellTag)
                        DT.Rows.Add(dr)
                    End If
                Next
            End With
        Else
            ' Non-template mode writes all four grids into one table in the order Enquiry,
            ' General, Regular, Sample; the Type letter tells their rows apart.
            With grdEnquiry
                For i As Integer = 1 To grdEnquiry.MaxRows
                    .Row = i
                    .Col = 1
                    If Val(grdEnquiry.CellTag) <> 0 Then
                        intSlno += 1
                        Dim dr As DataRow = DT.NewRow
                        dr("TrackID") = Val(.CellTag)
                        dr("Type") = "E"
                        dr("Slno") = intSlno
                        .Row = i
                        .Col = 2
                        dr("Days") = Val(.Text)
                        .Row = i
                        .Col = 3
                        dr("DependID") = Val(.CellTag)
                        DT.Rows.Add(dr)
                    End If
                Next
            End With
            With grdGeneral
                intSlno = 0
                For i As Integer = 1 To grdGeneral.MaxRows
                    .Row = i
                    .Col = 1
                    If Val(.CellTag) <> 0 Then
                        intSlno += 1
                        Dim dr As DataRow = DT.NewRow
                        dr("TrackID") = Val(.CellTag)
                        dr("Type") = "G"
                        dr("Slno") = intSlno
                        .Row = i
                        .Col = 2
                        dr("Days") = Val(.Text)
                        .Row = i
                        .Col = 3
                        dr("DependID") = Val(.CellTag)
                        DT.Rows.Add(dr)
                    End If
                Next
            End With
            intSlno = 0
            With grdRegular
                For i As Integer = 1 To grdRegular.MaxRows
                    .Row = i
                    .Col = 1
                    If Val(.CellTag) <> 0 Then
                        intSlno += 1
                        Dim dr As DataRow = DT.NewRow
                        dr("TrackID") = Val(.CellTag)
                        dr("Type") = "R"
                        dr("Slno") = intSlno
                        .Row = i
                        .Col = 2
                        dr("Days") = Val(.Text)
                        .Row = i
                        .Col = 3
                        dr("DependID") = Val(.CellTag)
                        DT.Rows.Add(dr)
                    End If
                Next
            End With
            With grdSample
                intSlno = 0
                For i As Integer = 1 To grdSample.MaxRows
                    .Row = i
                    .Col = 1
                    If Val(.CellTag) <> 0 Then
                        intSlno += 1
                        Dim dr As DataRow = DT.NewRow
                        dr("TrackID") = Val(.CellTag)
                        dr("Type") = "S"
                        dr("Slno") = intSlno
                        .Row = i
                        .Col = 2
                        dr("Days") = Val(.Text)
                        .Row = i
                        .Col = 3
                        dr("DependID") = Val(.CellTag)
                        DT.Rows.Add(dr)
                    End If
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Serialises the grids and sends them to the service. An empty result string means success;
    ''' any other text, including a caught exception's message, is shown to the user. Only the
    ''' template branch assigns a True or False result.
    ''' </summary>
    Public Function Save() As Object
        If Me.Tag = "T&A-Templates" Then
            Dim ds As New DataSet("Root")
            Dim dt As DataTable = CreateTaskTable()
            Dim strResult As String, strType As String, strOpType As String
            FillTaskData(dt)
            ds.Tables.Add(dt)
            strType = Trim(txtdays.Text)
            strOpType = Trim(OpType)
            Try
                strResult = obj.TATemplateSave(ds.GetXml, strType, strOpType)
            Catch ex As Exception
                strResult = ex.Message
            End Try
            If strResult <> "" Then
                MsgBox(strResult)
                Save = False
            Else
                ' History is written only after a successful save and reads OpType, so it must run
                ' before the caller clears OpType.
                HistorySave()
                If OpType <> "Delete" Then MsgBox("Record Saved!", MsgBoxStyle.Information, Text)
                Save = True
            End If
        Else
            Dim ds As New DataSet("Root")
            Dim dt As DataTable = CreateTaskTable()
            Dim strResult As String
            FillTaskData(dt)
            ds.Tables.Add(dt)
            Try
                strResult = obj.SaveTrackAssignment(ds.GetXml)
            Catch ex As Exception
                strResult = ex.Message
            End Try
            If strResult <> "" Then
                MsgBox(strResult)
            Else
                MsgBox("Saved!", MsgBoxStyle.Information, Text)
            End If
        End If
    End Function

    ''' <summary>
    ''' Blanks every cell's Text and sets its CellTag to 0, but keeps MaxRows unchanged.
    ''' </summary>
    Public Sub ClearGrid(ByVal GRID As AxFPSpreadADO.AxfpSpread)
        Dim i, j As Integer
        With GRID
            For i = 1 To GRID.MaxRows
                .Row = i
                For j = 1 To GRID.MaxCols
                    .Col = j
                    .Text = ""
                    .CellTag = 0
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Raises MaxRows by one, inserts one row after the active row, and puts the cursor in column 1
    ''' of that new row.
    ''' </summary>
    Public Sub Add(ByVal grid As AxFPSpreadADO.AxfpSpread)
        grid.MaxRows = grid.MaxRows + 1
        grid.InsertRows(grid.ActiveRow + 1, 1)
        grid.SetActiveCell(1, grid.ActiveRow + 1)
        grid.Focus()
    End Sub

    ''' <summary>
    ''' Removes the active row through modCommon.Delete_Row and shrinks MaxRows by one. A grid with
    ''' no rows is left alone.
    ''' </summary>
    Public Sub Del(ByVal grid As AxFPSpreadADO.AxfpSpread)
        If grid.MaxRows <> 0 Then
            modCommon.Delete_Row(grid.ActiveRow, grid, 1)
            grid.MaxRows = grid.MaxRows - 1
            grid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves four buttons; the sender's identity picks the grid.
    ''' </summary>
    Private Sub btnAddg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddr.Click, btnAdde.Click, btnAdds.Click, btnAddg.Click
        If sender Is btnAddg Then
            Add(grdGeneral)
        ElseIf sender Is btnAdds Then
            Add(grdSample)
        ElseIf sender Is btnAdde Then
            Add(grdEnquiry)
        ElseIf sender Is btnAddr Then
            Add(grdRegular)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves four buttons; the sender's identity picks the grid.
    ''' </summary>
    Private Sub btnSubg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubr.Click, btnSube.Click, btnSubs.Click, btnSubg.Click
        If sender Is btnSubg Then
            Del(grdGeneral)
        ElseIf sender Is btnSubs Then
            Del(grdSample)
        ElseIf sender Is btnSube Then
            Del(grdEnquiry)
        ElseIf sender Is btnSubr Then
            Del(grdRegular)
        End If
    End Sub

    ''' <summary>
    ''' Resets every tab to a regular font, then bolds the selected one to mark it.
    ''' </summary>
    Private Sub tctask_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tctask.SelectedIndexChanged
        For Each tp As TabPage In tctask.TabPages
            tp.Font = New Font("Verdana", 8.75!, FontStyle.Regular)
        Next
        tctask.SelectedTab.Font = New Font("Verdana", 8.75!, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Picker over existing templates. Choosing one clears the form, fills in the key and group,
    ''' and refills grdGeneral through DisplayTATemplate. Outside New mode, the toolbar moves to its
    ''' display state and the key is locked. In New mode, reached only with CheckBoxRepeat checked,
    ''' the key is blanked so the loaded rows become the starting point for a new template.
    ''' </summary>
    Private Sub TATemplateHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Dim strWhere As String
        Dim frm As frmHelp
        Try
            modHelp.StrColName = New Object(3) {}
            modHelp.StrColCap = New Object(3) {}
            modHelp.StrColWidth = New Object(3) {}
            modHelp.StrColName(0) = "TATemplateDays"
            modHelp.StrColCap(0) = "TATemplateDays"
            modHelp.StrColWidth(0) = 0
            modHelp.StrColName(1) = "Type"
            modHelp.StrColCap(1) = "TATemplateDays"
            modHelp.StrColWidth(1) = 120
            modHelp.StrColName(2) = "TemplateGroup"
            modHelp.StrColCap(2) = "TemplateGroup"
            modHelp.StrColWidth(2) = 120
            frm = New frmHelp
            strWhere = ""
            ' The Type column appears under the caption TATemplateDays, while the TATemplateDays
            ' column itself has width 0.
            modHelp.HelpQry = "  select TATemplateDays,type,TemplateGroup  from ViewTrackAssign where type not in ('E','G','R','S')     " & strWhere
            If frm.PopulateControls(1, "TA-TemplateHelp", 1, StrDefText, True) Then frm.ShowDialog()
            If modHelp.HelpDT.Rows.Count <> 0 Then
                clear()
                txtdays.Text = modHelp.HelpDT.Rows(0)("Type")
                txtCPGroup.Text = modHelp.HelpDT.Rows(0)("TemplateGroup")
                DisplayTATemplate()
                If OpType <> "New" Then
                    modCommon.ToolbarWhenDisplay(tbrGeneral)
                    txtdays.Enabled = False
                ElseIf OpType = "New" Then
                    txtdays.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try
    End Sub

    ''' <summary>
    ''' F2 opens template help except in New mode without CheckBoxRepeat. Return with non-empty text
    ''' moves focus to the grid, and Delete blanks the key.
    ''' </summary>
    Private Sub txtdays_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdays.KeyDown
        If OpType <> "New" And e.KeyCode = Keys.F2 Then
            TATemplateHelp(Trim(txtdays.Text), "")
        ElseIf OpType = "New" And CheckBoxRepeat.Checked And e.KeyCode = Keys.F2 Then
            TATemplateHelp(Trim(txtdays.Text), "")
        ElseIf e.KeyCode = Keys.Return And Len(txtdays.Text) > 0 Then
            grdGeneral.Focus()
        ElseIf e.KeyCode = Keys.Delete Then
            txtdays.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Picker over distinct template group names; the choice only fills txtCPGroup.
    ''' </summary>
    Private Sub TATemplateGroupHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Dim strWhere As String
        Dim frm As frmHelp
        Try
            modHelp.StrColName = New Object(1) {}
            modHelp.StrColCap = New Object(1) {}
            modHelp.StrColWidth = New Object(1) {}
            modHelp.StrColName(0) = "TemplateGroup"
            modHelp.StrColCap(0) = "TemplatGroup"
            modHelp.StrColWidth(0) = 300
            frm = New frmHelp
            strWhere = ""
            modHelp.HelpQry = "  select distinct TemplateGroup from tblTrackAssign where type not in ('E','G','R','S')    " & strWhere
            If frm.PopulateControls(1, "TA-Template Group Help", 1, StrDefText, True) Then frm.ShowDialog()
            If modHelp.HelpDT.Rows.Count <> 0 Then txtCPGroup.Text = modHelp.HelpDT.Rows(0)("TemplateGroup")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same conditions as F2 in txtdays.
    ''' </summary>
    Private Sub LblEmpCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblEmpCode.Click
        If OpType <> "New" Then
            TATemplateHelp(Trim(txtdays.Text), "")
        ElseIf OpType = "New" And CheckBoxRepeat.Checked Then
            TATemplateHelp(Trim(txtdays.Text), "")
        End If
    End Sub

    ''' <summary>
    ''' Loads the template rows for the key in txtdays into grdGeneral, starting at row 1 and
    ''' overwriting txtdays with the first row's Type. Rows grow as in Display. It relies on UserS
    ''' already being filled by GetUsers, so RetUserList can turn column-5 IDs into names.
    ''' </summary>
    Public Sub DisplayTATemplate()
        Dim ds As DataSet
        Dim objServ As New Target.WovenServ.WovenService
        Dim strType As String
        Dim xmlDoc As New System.Xml.XmlDocument
        strType = Trim(txtdays.Text)
        xmlDoc.LoadXml(objServ.TATemplateRet(strType).OuterXml)
        ds = New DataSet
        ds = modCommon.cnvtToDs(xmlDoc)
        Dim i As Integer
        If ds.Tables.Count = 0 Then
            MsgBox("Records not Found", MsgBoxStyle.Information, Text)
        Else
            gc = 0
            With ds.Tables(0)
                txtdays.Text = .Rows(0)("Type")
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    gc += 1
                    If gc >= grdGeneral.MaxRows Then grdGeneral.MaxRows = grdGeneral.MaxRows + 1
                    grdGeneral.Col = 1
                    grdGeneral.Row = gc
                    grdGeneral.CellTag = .Rows(i)("TrackID")
                    grdGeneral.Text = .Rows(i)("TrackName")
                    grdGeneral.Col = 2
                    grdGeneral.Row = gc
                    grdGeneral.Text = .Rows(i)("Days")
                    grdGeneral.Col = 3
                    grdGeneral.Row = gc
                    grdGeneral.CellTag = .Rows(i)("DependID")
                    grdGeneral.Text = .Rows(i)("Depend")
                    grdGeneral.Col = 4
                    If .Rows(i)("TaskGroup") = "D" Then
                        grdGeneral.Text = "0"
                    Else
                        grdGeneral.Text = "1"
                    End If
                    grdGeneral.Col = 5
                    grdGeneral.CellTag = Trim(CStr(.Rows(i)("UserList")))
                    ' Column 5 keeps the IDs in CellTag and the readable names in Text.
                    If Len(grdGeneral.CellTag) > 0 Then grdGeneral.Text = RetUserList(grdGeneral.CellTag)
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Resets the template inputs, the track-changes note and grdGeneral. It then calls enable(),
    ''' which locks the group and the grid, and finally unlocks txtdays again.
    ''' </summary>
    Public Sub clear()
        txtdays.Text = ""
        txtCPGroup.Text = ""
        TextBoxSearch.Text = ""
        LabelTrackChanges.Tag = ""
        ClearGrid(grdGeneral)
        enable()
        txtdays.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes; each Exit Function leaves the Boolean default of
    ''' False. Non-template mode runs no checks.
    ''' </summary>
    Private Function Valid_To_Save() As Boolean
        If Me.Tag = "T&A-Templates" Then
            Dim xmlDoc As System.Xml.XmlDocument
            Dim ds As DataSet
            Dim objServ As Target.WovenServ.WovenService
            Dim strQry, strXml As String
            If Trim(txtdays.Text) = "" Then
                MsgBox("Please Enter CP Template", MsgBoxStyle.Critical, Text)
                txtdays.Focus()
                Exit Function
            End If
            With grdGeneral
                .Row = 1
                .Col = 1
                ' Only row 1, column 1 is checked: an empty first row blocks the save even when
                ' later rows are filled.
                If Len(.Text) = 0 Then
                    MsgBox("Enter Grd Details", MsgBoxStyle.Information, Text)
                    .Col = 1
                    .Action = FPSpreadADO.ActionConstants.ActionActiveCell
                    .Focus()
                    Exit Function
                End If
            End With
            ' New mode rejects any existing row with this key; other modes count only rows with
            ' this key whose TrackId is 0. Single quotes are doubled, e.g. A'B becomes A''B.
            If OpType = "New" Then
                strQry = "select count(*)as counts  from tblTrackAssign where type= '" & Replace(txtdays.Text, "'", "''") & "' "
            Else
                strQry = "select count(*)as counts from tblTrackAssign where type = '" & Replace(txtdays.Text, "'", "''") & "' and TrackId=0 "
            End If
            objServ = New Target.WovenServ.WovenService
            strXml = objServ.ExecuteQuery(strQry).OuterXml
            xmlDoc = New System.Xml.XmlDocument
            xmlDoc.LoadXml(strXml)
            ds = modCommon.cnvtToDs(xmlDoc)
            ' The first cell of the first row holds the count; a value of 1 or more rejects the
            ' save.
            If ds.Tables(0).Rows(0)(0) >= 1 Then
                MsgBox("TA Template Already Exist !", MsgBoxStyle.Exclamation, Text)
                Exit Function
            End If
        End If
        Valid_To_Save = True
    End Function

    ''' <summary>
    ''' Locks the key and group. The grid stays unlocked only in New mode with CheckBoxRepeat
    ''' checked, which is the case where TATemplateHelp has loaded rows to reuse.
    ''' </summary>
    Public Sub enable()
        txtdays.Enabled = False
        txtCPGroup.Enabled = False
        If OpType = "New" And CheckBoxRepeat.Checked Then
            grdGeneral.Enabled = True
        Else
            grdGeneral.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unlocks the key, group and grid for Add and Edit.
    ''' </summary>
    Public Sub Disable()
        txtdays.Enabled = True
        txtCPGroup.Enabled = True
        grdGeneral.Enabled = True
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1→0, F3→1, F5→5, F6→2, F7→9, F8→7, F9→4,
    ''' F2→8. Each key fires only when its button is visible, so hidden buttons cannot be reached
    ''' from the keyboard.
    ''' </summary>
    Private Sub frmTrackAssignment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim argsAdd, argsEdit, argsCancel, argsDelete, argsPrint, argsExit, argsSave, argsHelp As ToolBarButtonClickEventArgs
        If e.KeyCode = Keys.F1 Then
            argsAdd = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, argsAdd)
        End If
        If e.KeyCode = Keys.F3 Then
            argsEdit = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, argsEdit)
        End If
        If e.KeyCode = Keys.F5 Then
            argsCancel = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, argsCancel)
        End If
        If e.KeyCode = Keys.F6 Then
            argsDelete = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, argsDelete)
        End If
        If e.KeyCode = Keys.F7 Then
            argsPrint = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible Then tbrGeneral_ButtonClick(sender, argsPrint)
        End If
        If e.KeyCode = Keys.F8 Then
            argsExit = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, argsExit)
        End If
        If e.KeyCode = Keys.F9 Then
            argsSave = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, argsSave)
        End If
        If e.KeyCode = Keys.F2 Then
            argsHelp = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(sender, argsHelp)
        End If
    End Sub

    ''' <summary>
    ''' Builds an HTML report of the template rows for the key in txtdays. It writes the report to
    ''' Report.html under Application.CommonAppDataPath, overwriting the previous file through
    ''' FileMode.Create, and opens it in frmReports. Sl.No is the row's position, so the third row
    ''' shows 3.
    ''' </summary>
    Private Sub TATemplateReport()
        Dim strHtml As String, strXml As String
        Dim xmlDoc As System.Xml.XmlDocument
        Dim ds As DataSet
        Dim fs As System.IO.FileStream
        Dim i As Integer
        Dim frm As frmReports
        Dim sw As System.IO.StreamWriter
        xmlDoc = New System.Xml.XmlDocument
        Try
            ' Replaces the shared obj field with a new instance before the call.
            obj = New Target.WovenServ.WovenService
            strXml = obj.vGetTATemplatePrint(Trim(txtdays.Text)).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        xmlDoc.LoadXml(strXml)
        ds = modCommon.cnvtToDs(xmlDoc)
        strHtml &= "<TABLE border=0   cellspacing = 0.5 height =5 width=100%  bordercolordark=white bordercolorlight=gray>"
        strHtml &= "<TR>"
        strHtml = strHtml & "<td Width = 100% align  = Right><Font size = 2>Date & Time : " & CStr(Now) & "  </font></td>"
        strHtml &= "</TR>"
        strHtml &= "</TABLE>"
        strHtml &= "<Html><Body><center>"
        strHtml &= "<Font Face='Courier New' size=4><u><b>Time & Action-Template Master</b></u></font></Center>"
        strHtml &= "<BR><TABLE border=1  align=center cellspacing = 0.5 height =5 width=80%  bordercolordark=white bordercolorlight=gray>"
        strHtml &= "<TR>"
        strHtml &= "<td Width = 100 align  = left><Font size = 2><B> TA-Template : </B></font></td>"
        strHtml = strHtml & "<td Width = 100 align  = left><Font size = 2> " & Trim(txtdays.Text) & " ( Days ) &nbsp;</font></td>"
        strHtml &= "</TR>"
        strHtml &= "</TABLE>"
        strHtml &= "<BR><TABLE border=1  align=center cellspacing = 0.5 height =5 width=80%  bordercolordark=white bordercolorlight=gray>"
        strHtml &= "<TR>"
        strHtml &= "<th Width = 30 align  = Center><Font size = 2> Sl.No </font></th>"
        strHtml &= "<th Width = 150 align  = Center><Font size = 2> Track Name </font></th>"
        strHtml &= "<th Width = 50 align  = Center><Font size = 2> Days </font></th>"
        strHtml &= "<th Width = 150 align  = Center><Font size = 2> Dept TrackName </font></th>"
        strHtml &= "</TR>"
        For i = 0 To ds.Tables(0).Rows.Count - 1
            strHtml &= "<TR>"
            With ds.Tables(0).Rows(i)
                strHtml = strHtml & "<td Width = 30><Font size = 2> " & CStr(i + 1) & " &nbsp;</font></td>"
                strHtml = strHtml & "<td Width = 150><Font size = 2> " & Trim(CStr(.Item("TrackName"))) & " &nbsp;</font></td>"
                strHtml = strHtml & "<td Width = 50 align=center ><Font size = 2> " & Trim(CStr(.Item("Days"))) & " &nbsp;</font></td>"
                strHtml = strHtml & "<td Width = 150><Font size = 2> " & Trim(CStr(.Item("Depend"))) & " &nbsp;</font></td>"
            End With
            strHtml &= "</TR>"
        Next
        strHtml &= "</TABLE>"
        strHtml &= "</Body></Html>"
        If Trim(strHtml) = "" Then
            MsgBox("No Records Found", MsgBoxStyle.Information, "Hours Details Reports")
        Else
            fs = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", System.IO.FileMode.Create)
            sw = New System.IO.StreamWriter(fs)
            sw.Write(strHtml)
            ' The writer and stream are closed before navigating, so the file is fully written
            ' when frmReports loads it.
            sw.Close()
            fs.Close()
            frm = New frmReports
            frm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            frm.Show()
        End If
    End Sub

    Private Sub txtCPGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCPGroup.KeyDown
        If e.KeyCode = Keys.F2 Then TATemplateGroupHelp("", "")
    End Sub

    ''' <summary>
    ''' Clicking the label acts like pressing F2 in the group box.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim args As New KeyEventArgs(Keys.F2)
        txtCPGroup_KeyDown(sender, args)
    End Sub

    ''' <summary>
    ''' Clears and recreates the Users table; it must run before GetUsers, which adds rows to it.
    ''' </summary>
    Public Sub CreateUserS()
        Dim dt As New DataTable("Users")
        dt.Columns.Add("Selected", Type.GetType("System.Boolean"))
        dt.Columns.Add("UserID", Type.GetType("System.Int32"))
        dt.Columns.Add("UserCode", Type.GetType("System.String"))
        dt.Columns.Add("UserName", Type.GetType("System.String"))
        UserS.Tables.Clear()
        UserS.Tables.Add(dt)
    End Sub

    ''' <summary>
    ''' Fills UserS and ChkLstUser in one loop, in UserName order, with every user starting
    ''' unselected. This shared order lets the index-based handlers map a list item to its row.
    ''' </summary>
    Public Sub GetUsers()
        Dim objServ As New Target.WovenServ.WovenService
        Dim drUser As DataRow
        Dim strSql As New StringBuilder
        Dim strXml As String
        Dim ds As New DataSet
        strSql.Append(" select UserID,UserCode,UserName from tblusermst Order by UserName ")
        Dim xmlDoc As System.Xml.XmlDocument
        strXml = objServ.FillDatasetFromQuery(strSql.ToString, Nothing).OuterXml
        xmlDoc = New System.Xml.XmlDocument
        xmlDoc.LoadXml(strXml)
        ds = modCommon.cnvtToDs(xmlDoc)
        For Each dr As DataRow In ds.Tables(0).Rows
            drUser = UserS.Tables(0).NewRow
            drUser("Selected") = False
            drUser("UserID") = Convert.ToInt32(dr("UserID"))
            drUser("UserCode") = dr("UserCode")
            drUser("UserName") = dr("UserName")
            UserS.Tables(0).Rows.Add(drUser)
            ChkLstUser.Items.Add(dr("UserName"))
        Next
    End Sub

    ''' <summary>
    ''' Opens the user panel for the given grdGeneral row. It shows the task name and locks the
    ''' grid. It marks Selected for each user whose ID appears in the row's column-5 tag, and stores
    ''' the row in pnlUsers.Tag for UserListOnClose. IDs are compared as strings, so a tag of "4,9"
    ''' selects users 4 and 9 and clears the rest.
    ''' </summary>
    Public Sub UserListOnLoad(ByVal IntActRow As Integer)
        grdGeneral.Row = IntActRow
        grdGeneral.Col = 1
        Dim strTask As String = Trim(grdGeneral.Text)
        lblTaskName.Text = " For Task : " & strTask
        grdGeneral.Enabled = False
        Dim arrUsers(0) As Object
        grdGeneral.Col = 5
        grdGeneral.Row = IntActRow
        Dim i As Integer
        ' With an empty tag, arrUsers keeps its single Nothing element, so no ID matches and every
        ' user ends up unselected.
        If Len(grdGeneral.CellTag) > 0 Then arrUsers = Split(Trim(grdGeneral.CellTag), ",")
        For Each dr As DataRow In UserS.Tables(0).Rows
            For i = 0 To arrUsers.Length - 1
                If dr("UserId").ToString = arrUsers(i) Then
                    dr("Selected") = True
                    Exit For
                End If
                dr("Selected") = False
            Next
        Next
        ResetUserListBindings()
        pnlUsers.Tag = IntActRow
        pnlUsers.Visible = True
        TextBoxSearch.Focus()
    End Sub

    ''' <summary>
    ''' Copies the Selected flags onto the checklist by position, which relies on the row order
    ''' matching the item order.
    ''' </summary>
    Public Sub ResetUserListBindings()
        Dim i As Integer = 0
        For Each dr As DataRow In UserS.Tables(0).Rows
            ChkLstUser.SetItemChecked(i, CBool(dr("Selected")))
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Writes the selected users back into column 5 of the stored row: IDs into CellTag and names
    ''' into Text, both comma-joined in UserS order. For example, IDs 4 and 9 build "4,9," and the
    ''' trailing comma is cut to give "4,9". With no user selected, both are set to empty strings.
    ''' </summary>
    Public Sub UserListOnClose()
        Dim strIds As String, strNames As String
        For Each dr As DataRow In UserS.Tables(0).Rows
            If dr("Selected") = True Then
                strIds = strIds + (dr("UserId") & ",")
                strNames = strNames + (dr("UserName") & ",")
            End If
        Next
        grdGeneral.Row = CInt(Val(pnlUsers.Tag))
        grdGeneral.Col = 5
        If Len(strIds) > 0 Then
            grdGeneral.Text = strNames.Substring(0, Len(strNames) - 1)
            grdGeneral.CellTag = strIds.Substring(0, Len(strIds) - 1)
        Else
            grdGeneral.Text = ""
            grdGeneral.CellTag = ""
        End If
    End Sub

    ''' <summary>
    ''' Turns a comma-separated ID list into comma-separated names. The order follows UserS
    ''' (UserName order) rather than the list, and IDs with no matching user are dropped; for
    ''' example, "9,4" yields the two names in alphabetical order.
    ''' </summary>
    Public Function RetUserList(ByVal UserList As String) As String
        Dim strNames As String
        Dim arrUsers(0) As Object
        Dim i As Integer
        If Len(UserList) > 0 Then arrUsers = Split(Trim(UserList), ",")
        For Each dr As DataRow In UserS.Tables(0).Rows
            For i = 0 To arrUsers.Length - 1
                If dr("UserId").ToString = arrUsers(i) Then
                    strNames = strNames + (dr("UserName") & ",")
                    Exit For
                End If
            Next
        Next
        If Len(strNames) > 0 Then strNames = strNames.Substring(0, Len(strNames) - 1)
        Return strNames
    End Function

    Private Sub ChkLstUser_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkLstUser.SelectedIndexChanged
        UserS.Tables(0).Rows(ChkLstUser.SelectedIndex)("Selected") = ChkLstUser.GetItemCheckState(ChkLstUser.SelectedIndex)
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so NewValue is the value to record.
    ''' </summary>
    Private Sub ChkLstUser_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkLstUser.ItemCheck
        UserS.Tables(0).Rows(e.Index)("Selected") = (e.NewValue = CheckState.Checked)
    End Sub

    ''' <summary>
    ''' Hides the panel without writing anything back; flags changed here are recomputed by the next
    ''' UserListOnLoad.
    ''' </summary>
    Private Sub lblUserCancel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUserCancel.LinkClicked
        grdGeneral.Enabled = True
        pnlUsers.Visible = False
    End Sub

    Private Sub lblUserOk_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUserOk.LinkClicked
        UserListOnClose()
        grdGeneral.Enabled = True
        pnlUsers.Visible = False
    End Sub

    ''' <summary>
    ''' Scrolls the checklist to the first user whose name starts with the search text, ignoring
    ''' case. Empty search text matches the first item.
    ''' </summary>
    Public Sub SelectUser()
        Dim i As Integer
        For i = 0 To ChkLstUser.Items.Count - 1
            If Strings.Left(UCase(ChkLstUser.Items(i)), Len(TextBoxSearch.Text)) = UCase(TextBoxSearch.Text) Then
                ChkLstUser.TopIndex = i
                TextBoxSearch.Focus()
                Exit Sub
            End If
        Next
    End Sub

    Private Sub TextBoxSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSearch.TextChanged
        SelectUser()
    End Sub

    ''' <summary>
    ''' Fills the shared Common history fields before calling SaveHistory; the track-changes note is
    ''' cut to 200 characters.
    ''' </summary>
    Private Sub HistorySave()
        Common.History_Form_Id = 19
        Common.History_Transaction_Comments = "CP Templates : " & Trim(txtdays.Text)
        Common.History_Transaction_Type = OpType
        Common.History_TrackChanges = Strings.Left(Trim(CStr(LabelTrackChanges.Tag)), 200)
        Common.SaveHistory()
    End Sub

    ''' <summary>
    ''' The free-text note is kept in the label's Tag until HistorySave uses it or clear() empties
    ''' it.
    ''' </summary>
    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", "")
    End Sub
End Class
