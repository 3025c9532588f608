' A paged lookup dialog. It gets rows from the WovenServ web service in batches of up to 5000, or
' reuses the rows already held in Tds. It filters them with DataTable.Select into Tempds and shows
' PageSize rows at a time in lstView, with numbered page buttons in Panel1. PopulateControls is
' the entry point: it waits while tblHelpLock reports 'Y', fetches or filters, builds the columns
' and the first page, then writes 'N' back to the lock. Page buttons, Up/Down at a page edge,
' column sorting and typing in txtSrch all redraw through LoadPage, which shares pagingstart,
' Pagingfinish, CURRENTPAGE and PAGENUMBER. Enter or a double click copies the selected row into
' HelpDT and closes with DialogResult.OK.
Imports System.Drawing
Imports System.Xml

Public Class FrmPagingHelp
    Inherits System.Windows.Forms.Form
    Private QueryString As String
    Dim pagingstart As Integer = 1
    Dim Pagingfinish As Integer
    Dim controlcount As Integer = 0
    Dim Pagecount As Integer
    Dim ControlClear As Button
    Dim ControlPrevious As Button
    ''' <summary>
    ''' Holds the rows currently shown and paged, after filtering or sorting; every page draw,
    ''' highlight search and sort reads table 0 of it.
    ''' </summary>
    Dim Tempds As New DataSet
    ''' <summary>
    ''' Column and row counts of Tempds table 0, captured in PopulateControls and reused by LoadPage
    ''' to bound its loops.
    ''' </summary>
    Dim ccount As Integer
    Dim rcount As Integer
    ''' <summary>
    ''' Set by LoadPage to its row offset plus one, so CURRENTPAGE - 1 is the offset that redraws
    ''' the same page (offset 60 gives 61).
    ''' </summary>
    Private CURRENTPAGE As Integer = 1
    ''' <summary>
    ''' One-based page number used by the arrow-key paging in lstView_KeyDown; page buttons and
    ''' GoHighlight also set it.
    ''' </summary>
    Private PAGENUMBER As Integer = 1
    Dim PageSize As Integer = 30
    ''' <summary>
    ''' Becomes 1 once a page button has been coloured, so ControlPrevious holds a button that can
    ''' be reset to blue.
    ''' </summary>
    Dim clickcount As Integer = 0
    Dim clearcount As Integer = 0
    Public Helpds_C As DataSet
    ''' <summary>
    ''' Lets OptExactWith_CheckedChanged ignore its first CheckedChanged and call HighLight only on
    ''' later ones.
    ''' </summary>
    Dim loadcount As Integer = 0
    Dim pageload As Integer = 0
    ''' <summary>
    ''' Sort direction shared by all columns; it starts as Nothing, so the first column click sorts
    ''' ASC.
    ''' </summary>
    Dim sort As String
    ''' <summary>
    ''' Search column and text kept for btnRefresh; they are stored only while RefQuery is empty.
    ''' </summary>
    Dim RefDefindex As String
    Dim RefDefText As String
    Dim ButtonName As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Reads the first row of TrimHelpState. A Status of 'Y' (trimmed, any case) means locked, a
    ''' result with no status column is also treated as locked, and a result with no tables leaves
    ''' Lock at its default of False.
    ''' </summary>
    Private Function CheckLock() As Boolean
        Dim Lock As Boolean
        Dim doc As New XmlDocument
        Dim oWS As New WovenServ.WovenService
        Dim ds As New DataSet
        doc.LoadXml(oWS.FillDatasetFromProcedure("TrimHelpState", Nothing).OuterXml)
        ds = cnvtToDs(doc)
        If ds.Tables.Count > 0 Then

            If ds.Tables(0).Columns.Contains("status") Then
                If UCase(Trim(ds.Tables(0).Rows(0)("Status"))) = "Y" Then
                    Lock = True
                Else
                    Lock = False
                End If
            Else
                Lock = True
            End If
        Else
        End If
        CheckLock = Lock
    End Function

    ''' <summary>
    ''' Writes 'Y' or 'N' to every row of tblHelpLock through the service; CheckLock reads the same
    ''' state.
    ''' </summary>
    Private Function LockHelp(ByVal Lock As Boolean) As Boolean
        Dim Qry As String
        Dim doc As New XmlDocument
        Dim oWS As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim StrXml As String
        If Lock = True Then
            Qry = " update tblHelpLock set status = 'Y'"
        Else
            Qry = " update tblHelpLock set status = 'N'"
        End If
        StrXml = oWS.FillDatasetFromQuery(Qry, Nothing).OuterXml
    End Function
    Public Function PopulateControls(Optional ByVal Strqry As String = "", Optional ByVal DefIndex As String = "", Optional ByVal Deftext As String = "", Optional ByVal Helpname As String = "Help", Optional ByVal Condition As String = "", Optional ByVal c As Integer = 0) As Boolean
        searchtext = Deftext
        Try
            ' Polls every two seconds while the lock is 'Y'; DoEvents keeps the form repainting
            ' during the wait.
            While CheckLock()
                Application.DoEvents()
                System.Threading.Thread.Sleep(2000)
            End While
            CLearcontrols()
            SelectedId = ""
            ' A search text that already ends in a wildcard, or an exact search, is used as it is.
            Dim Pattern As String = Deftext
            ' For example, "*AB*" from a Containing search is kept as it is, "AB" gives "AB%", and
            ' an empty text gives "%" even when Exact is checked.
            If Microsoft.VisualBasic.Right(Deftext, 1) <> "*" AndAlso Not (OptExactWith.Checked AndAlso Deftext <> "") Then Pattern = Deftext & "%"
            ' GuIdentity "T" means nothing has been fetched yet, so the service is queried; any
            ' other value filters the rows already cached in Tds.
            If GuIdentity = "T" Then
                RetDataFromDB(Strqry, DefIndex, Pattern, Condition)
            Else
                RetDataFromDs(DefIndex, Pattern, Condition)
            End If
            If Tds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                lstView.Items.Clear()
                lblReturn.Text = ""
                Return False
            End If
            If Tempds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                lstView.Items.Clear()
                lblReturn.Text = ""
                Return False
            End If
            ' Paging restarts at rows 1 to PageSize for every new search.
            ccount = Tempds.Tables(0).Columns.Count
            rcount = Tempds.Tables(0).Rows.Count
            pagingstart = 1
            CURRENTPAGE = 1
            Pagingfinish = PageSize
            lblReturn.Text = Val(rcount) & " Records Returned"
            lstView.Clear()

            lstView.Items.Clear()
            lstView.View = View.Details
            lstView.ForeColor = Color.Red
            lstView.FullRowSelect = True
            lstView.GridLines = True
            lstView.AllowColumnReorder = True
            CmbColumns.Items.Clear()
            CmbColChk.Items.Clear()

            '======Loading the Coloumn  Captions and Width()
            For cccount As Integer = 0 To Tempds.Tables(0).Columns.Count - 1
                CmbColChk.Items.Add(Trim(StrColCap(cccount)))
                If InStr(1, QueryString, "asc", CompareMethod.Text) > 0 Then
                    lstView.Columns.Add(Tempds.Tables(0).Columns(cccount).ColumnName, StrColWidth(cccount), HorizontalAlignment.Left)
                    lstView.Columns(cccount).Width = StrColWidth(cccount)
                Else
                    lstView.Columns.Add(Tempds.Tables(0).Columns(cccount).ColumnName, StrColWidth(cccount), HorizontalAlignment.Left)
                    lstView.Columns(cccount).Width = StrColWidth(cccount)
                End If
                If StrColWidth(cccount) <> 0 Then
                    CmbColumns.Items.Add(Tempds.Tables(0).Columns(cccount).ColumnName)
                End If
            Next
            ' For example, 75 rows with PageSize 30 gives Ceiling(2.5) = 3 page buttons.
            Pagecount = Math.Ceiling(rcount / PageSize)
            AddPageNoCtrl(Pagecount)
            If Tempds.Tables(0).Rows.Count = 0 Then Exit Function
            ' The first page starts at row 0, so the list item index equals the data row index
            ' here; the loop stops early at the last row when there are fewer than PageSize rows.
            For myrowcount As Integer = pagingstart - 1 To Pagingfinish - 1
                lstView.Items.Add(Tempds.Tables(0).Rows(myrowcount).Item(0).ToString)
                For mycolcount As Integer = 1 To ccount - 1
                    lstView.Items(myrowcount).SubItems.Add(Tempds.Tables(0).Rows(myrowcount).Item(mycolcount).ToString)
                Next
                If myrowcount = rcount - 1 Then Exit For
            Next

            Selectindex = DefIndex
            If lblHeader.Text = "Help" Or lblHeader.Text = "Header" Or lblHeader.Text = "" Then lblHeader.Text = Helpname
            If RefQuery = "" Then
                RefDefindex = DefIndex
                RefDefText = Deftext
            End If
            LockHelp(False)
            ' With exactly one match, HelpDT gets a copy of it at once; otherwise focus returns to
            ' the search box.
            If Tempds.Tables(0).Rows.Count = 1 Then
                HelpDT = Tempds.Tables(0).Copy
                Return True
            Else
                txtSrch.Focus()
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Public Sub CLearcontrols()
        ClearPageButtons()
    End Sub
    ''' <summary>
    ''' Copies the controls to an array before clearing, so disposal does not walk the live
    ''' collection; each button's Font is disposed along with it, matching the new Font created for
    ''' each button in AddPageNoCtrl.
    ''' </summary>
    Private Sub ClearPageButtons()
        Dim ctls(Panel1.Controls.Count - 1) As Control
        Panel1.Controls.CopyTo(ctls, 0)
        Panel1.Controls.Clear()
        For Each ctl As Control In ctls
            Dim fnt As Font = ctl.Font
            ctl.Dispose()
            fnt.Dispose()
        Next
    End Sub
    ''' <summary>
    ''' Adds no buttons for a single page. Each button's Name, Text and Tag are its one-based page
    ''' number, and buttons sit 25 pixels apart starting at x = 25.
    ''' </summary>
    Public Sub AddPageNoCtrl(ByVal Pagecount As Integer)
        Dim contx As Integer = 0
        Dim conty As Integer = 0
        ClearPageButtons()
        If Pagecount > 1 Then
            For contcount As Integer = 0 To Pagecount - 1
                Dim myControl As New Button
                With myControl
                    .Name = contcount + 1
                    .Text = (contcount + 1).ToString
                    .Tag = contcount + 1
                    .Width = 24
                    .Height = 24
                    .ForeColor = Color.Blue
                    .Font = New Font("Sanserif", 7, FontStyle.Bold Or FontStyle.Underline)
                    .Location = New Point(contx + 25, conty)
                    contx = contx + 25
                    .Visible = True
                    .Cursor = System.Windows.Forms.Cursors.Hand
                    AddHandler myControl.Click, AddressOf myButtonHandler_Click
                    Panel1.Controls.Add(myControl)
                End With
            Next
        End If
    End Sub

    ''' <summary>
    ''' The button's Tag gives the page. For example, button 3 with PageSize 30 gives offset 60, and
    ''' LoadPage shows rows 61 to 90. The previously clicked button goes back to blue and this one
    ''' turns RosyBrown.
    ''' </summary>
    Private Sub myButtonHandler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If TypeOf sender Is Button Then
                Dim PageStart As Integer
                PAGENUMBER = (Val(CType(sender, Button).Tag))
                PageStart = ((Val(CType(sender, Button).Tag) - 1) * PageSize)
                LoadPage(PageStart)
                If clickcount = 1 Then
                    ControlPrevious.ForeColor = Color.Blue
                End If
                clickcount = 1
                ControlPrevious = sender
                CType(sender, Button).ForeColor = Color.RosyBrown
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub RetDataFromDB(ByVal Qry As String, ByVal Defindex As String, ByVal DefText As String, ByVal Condition As String)

        Dim doc As New XmlDocument

        If InStr("Top 5000", "") <> 0 Then
            Qry = Replace(Qry, "Top 5000", "")
        End If
        ' Inserts Top 5000 after the first seven characters, so "Select a, b from X" becomes
        ' "Select  Top 5000 a, b from X".
        Qry = Microsoft.VisualBasic.Left(Trim(Qry), 7) & " Top 5000 " & Mid(Qry, 8, Len(Qry))
        ' Only the ItemType filters found in Condition are appended to the query sent to the
        ' server.
        If InStr(LCase(Condition), LCase("T.ItemType In('T','P')")) <> 0 Then
            Qry = Qry & " and T.ItemType In('T','P')"
        Else
            If InStr(LCase(Condition), LCase(" And T.ItemType ='T'")) <> 0 Then
                Qry = Qry & " and T.ItemType ='T'"
            ElseIf InStr(LCase(Condition), LCase(" And T.ItemType ='P'")) <> 0 Then
                Qry = Qry & " and T.ItemType ='P'"
            ElseIf InStr(LCase(Condition), LCase(" And T.ItemType ='O'")) <> 0 Then
                Qry = Qry & " and T.ItemType ='O'"
            End If
        End If
        ' Each pass sends the query with the current GuIdentity. A batch of exactly 5000 rows
        ' jumps to the end of the loop body and fetches again with the GuIdentity the server
        ' returned, so Tds accumulates every batch.
        While True
            Dim oWSPrd As New WovenServ.WovenService
            Dim Paramprd As New WovenServ.SqlParameter
            Paramprd.ParameterName = "@Qry"
            Paramprd.DbType = WovenServ.DbType.String
            Paramprd.Value = Qry

            Dim Paramprd1 As New WovenServ.SqlParameter
            Paramprd1.ParameterName = "@Guid"
            Paramprd1.DbType = WovenServ.DbType.String
            Paramprd1.Value = GuIdentity

            Try
                Tempds = oWSPrd.ReturnDatasetFromProcedure("RetItemCode", New WovenServ.SqlParameter() {Paramprd, Paramprd1})
            Catch ex As Exception
                MsgBox(ex.Message)
                ' If the service call fails, the fetch falls back to filtering whatever Tds
                ' already holds.
                RetDataFromDs(Defindex, DefText, Condition)
                Exit Sub
            End Try
            ' A server-reported error ends the fetch without filtering, so Tempds is left without
            ' rows.
            If Tempds.Tables.Contains("Error") Then
                MsgBox(Tempds.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Me.Text)
                lblReturn.Text = ""
                Tempds = Tds.Clone
                Exit Sub
            ElseIf Tempds.Tables.Count < 2 Then
                MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
                lblReturn.Text = ""
                ' Fewer than two tables leaves Tempds as the service returned it, without
                ' filtering.
                Exit While
            Else
                If GuIdentity = "T" Then
                    ' On the first batch Tds is replaced by an empty copy of the result's schema,
                    ' before rows are imported into it.
                    Tds = Tempds.Clone
                End If
                GuIdentity = Tempds.Tables(1).Rows(0).Item(0)
                For a As Integer = 0 To Tempds.Tables(0).Rows.Count - 1
                    Tds.Tables(0).ImportRow(Tempds.Tables(0).Rows(a))
                Next
                If Tempds.Tables(0).Rows.Count = 5000 Then
                    GoTo second
                End If
                ' The last batch is shorter than 5000 rows, so the accumulated Tds is filtered
                ' into Tempds.
                RetDataFromDs(Defindex, DefText, Condition)
                Exit While
            End If
second:
        End While
    End Sub
    Private Sub btnGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' PopulateControls clears CmbColumns, so the selected index is parked in Tag and restored
        ' afterwards.
        CmbColumns.Tag = CmbColumns.SelectedIndex
        SerachNow()
        PAGENUMBER = 1
        CmbColumns.SelectedIndex = Val(CmbColumns.Tag)

    End Sub
    Public Sub SerachNow()
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        Dim StrSearch As String
        ' Options map to wildcard patterns: StartsWith "AB" becomes "AB*", Containing becomes
        ' "*AB*", Exact stays "AB".
        If OptStartsWith.Checked = True Then
            StrSearch = txtSrch.Text.Trim & "*"
        ElseIf OptExactWith.Checked = True Then
            StrSearch = txtSrch.Text.Trim
        ElseIf OptContaining.Checked = True Then
            StrSearch = "*" & txtSrch.Text.Trim & "*"
        End If
        PopulateControls("", CmbColumns.SelectedItem, StrSearch, "Trim Master", "", 0)
        txtSrch.Focus()
    End Sub
    ''' <summary>
    ''' Table prefixes and ItemType clauses are removed from Condition, because the cached columns
    ''' carry no prefixes. A filter of the form column like 'text' plus the remaining condition is
    ''' then passed to Select, with single quotes doubled.
    ''' </summary>
    Public Sub RetDataFromDs(ByVal DefIndex As String, ByVal DefText As String, ByVal Condition As String)
        Tempds = Tds.Clone
        If Tds.Tables.Count = 0 Then Exit Sub
        Dim Dr() As DataRow
        Dim Str, SearchCriteria As String
        SearchCriteria = Replace(Condition, "M.", "")
        SearchCriteria = Replace(SearchCriteria, "CT.", "")
        SearchCriteria = Replace(SearchCriteria, "C.", "")
        SearchCriteria = Replace(SearchCriteria, " And T.ItemType ='T'", "")
        SearchCriteria = Replace(SearchCriteria, " And T.ItemType ='P'", "")
        SearchCriteria = Replace(SearchCriteria, " And T.ItemType ='O'", "")
        SearchCriteria = Replace(SearchCriteria, " and T.ItemType In('T','P') ", "")
        SearchCriteria = Replace(SearchCriteria, "and (T.ItemType like 'T%' or  T.ItemType like 'P%')", "")
        SearchCriteria = Replace(SearchCriteria, "T.", "")

        Str = DefIndex & " like '" & Replace(DefText, "'", "''") & "'  " & SearchCriteria
        ' An empty column with a "%" pattern and no condition trims to like '%', so every cached
        ' row is copied without filtering.
        If Trim(Str) = "like '%'" Then
            Tempds = Tds.Copy
            Exit Sub
        End If
        Dr = Tds.Tables(0).Select(Str)
        For a As Integer = 0 To UBound(Dr)
            Tempds.Tables(0).ImportRow(Dr(a))
        Next
    End Sub
    ''' <summary>
    ''' Pageval is a zero-based row offset. The list is cleared and its columns rebuilt each time,
    ''' myrowcount1 counts list items from 0 while myrowcount indexes data rows, and the loop stops
    ''' at the end of Tempds.
    ''' </summary>
    Public Sub LoadPage(ByVal Pageval As Integer)
        pagingstart = Pageval + 1
        Pagingfinish = Pageval + PageSize
        lstView.Clear()
        lstView.Items.Clear()
        lstView.View = View.Details
        Try
            CmbColChk.Items.Clear()
            For cccount As Integer = 0 To Tempds.Tables(0).Columns.Count - 1
                CmbColChk.Items.Add(Trim(StrColCap(cccount)))
                If InStr(1, QueryString, "asc", CompareMethod.Text) > 0 Then
                    lstView.Columns.Add(Tempds.Tables(0).Columns(cccount).ColumnName, StrColWidth(cccount), HorizontalAlignment.Left)
                    lstView.Columns(cccount).Width = StrColWidth(cccount)
                Else
                    lstView.Columns.Add(Tempds.Tables(0).Columns(cccount).ColumnName, StrColWidth(cccount), HorizontalAlignment.Left)
                    lstView.Columns(cccount).Width = StrColWidth(cccount)
                End If
            Next
            Dim myrowcount1 As Integer = 0
            For myrowcount As Integer = pagingstart - 1 To Pagingfinish - 1
                If Tempds.Tables(0).Rows.Count = myrowcount Then Exit For
                lstView.Items.Add(Tempds.Tables(0).Rows(myrowcount).Item(0).ToString)
                For mycolcount As Integer = 1 To ccount - 1
                    lstView.Items(myrowcount1).SubItems.Add(Tempds.Tables(0).Rows(myrowcount).Item(mycolcount).ToString)
                Next
                myrowcount1 = myrowcount1 + 1
                If myrowcount = rcount - 1 Then Exit For
            Next
            CURRENTPAGE = Pageval + 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Scans Tempds from the top for the first row whose chosen column matches txtSrch in the
    ''' selected mode, ignoring case, and jumps to it. If the scan reaches the last row without a
    ''' match, the selection is cleared.
    ''' </summary>
    Public Sub HighLight()
        Dim SearchCol As String
        Dim Dr As DataRow
        If CmbColumns.Text = "" Then
            MsgBox("Please Select a Search Field !", MsgBoxStyle.Exclamation, Me.Text)
            CmbColumns.Focus()
            Exit Sub
        End If
        SearchCol = CmbColumns.Text
        Try
            For Is1 As Integer = 0 To Tempds.Tables(0).Rows.Count - 1

                Dr = Tempds.Tables(0).Rows(Is1)

                If OptStartsWith.Checked = True Then
                    If Dr(CmbColumns.Text).Toupper Like txtSrch.Text.Trim.ToUpper.ToString & "*" Then
                        GoHighlight(Is1)
                        Exit For
                    End If

                ElseIf OptContaining.Checked = True Then
                    If InStr(Dr(CmbColumns.Text).Toupper, txtSrch.Text.Trim.ToUpper) <> 0 Then
                        GoHighlight(Is1)
                        Exit For
                    End If

                ElseIf OptExactWith.Checked = True Then
                    If Dr(CmbColumns.Text).Toupper = txtSrch.Text.Trim.ToUpper Then
                        GoHighlight(Is1)
                        Exit For
                    End If
                End If
                If Is1 = Tempds.Tables(0).Rows.Count - 1 Then
                    lstView.SelectedItems.Clear()
                End If
                Dr = Nothing
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Position is a zero-based row in Tempds. For example, Position 44 with PageSize 30 is row 45,
    ''' page Ceiling(45/30) = 2, list item 44 Mod 30 = 14.
    ''' </summary>
    Public Sub GoHighlight(ByVal Position As Integer)
        Dim pageno As Integer
        Dim Item As ListViewItem
        Dim contCount As Integer

        pageno = GetPageNo(Position + 1)
        PAGENUMBER = pageno
        If CURRENTPAGE - 1 <> pageno Then
            LoadPage((pageno - 1) * PageSize)
        End If

        Item = lstView.Items(Position Mod PageSize)
        With Item
            .Focused = True
            .Selected = True
        End With
        lstView.Items(Position Mod PageSize).EnsureVisible()

        ' The page button whose Tag equals Ceiling(pagingstart / PageSize) is coloured as current;
        ' pagingstart 31 with PageSize 30 gives button 2.
        For contCount = 0 To Panel1.Controls.Count - 1
            If Panel1.Controls(contCount).Tag = Math.Ceiling(pagingstart / PageSize) Then
                If clickcount = 1 Then
                    ControlPrevious.ForeColor = Color.Blue
                End If
                clickcount = 1
                ControlPrevious = Panel1.Controls(contCount)
                Panel1.Controls(contCount).ForeColor = Color.RosyBrown
            End If
        Next
    End Sub

    Public Function GetPageNo(ByVal Row As Integer) As Integer
        Return Math.Ceiling(Row / PageSize)


    End Function

    ''' <summary>
    ''' Runs on every keystroke, so the list follows the typed text.
    ''' </summary>
    Private Sub txtSrch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSrch.TextChanged
        HighLight()
    End Sub
    Private Sub txtSrch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSrch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstView.SelectedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
                txtSrch.Focus()
            Else
                SelectedValues()
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
        ' Escape clears SelectedId and closes without setting DialogResult.OK.
        If e.KeyCode = Keys.Down Then
            lstView.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            SelectedId = ""
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Builds a one-row table: column names come from StrColName by position and values from the
    ''' selected item's subitems. The result goes to HelpDT for the caller.
    ''' </summary>
    Public Sub SelectedValues()
        Try
            Dim Dt1 As New DataTable
            For scolCount As Integer = 0 To lstView.Columns.Count - 1
                Dt1.Columns.Add(StrColName(scolCount))
            Next
            Dim Dr As DataRow
            Dr = Dt1.NewRow()
            For vcolCount As Integer = 0 To lstView.Columns.Count - 1
                Dr(Dt1.Columns(vcolCount)) = lstView.SelectedItems(0).SubItems.Item(vcolCount).Text
            Next
            Dt1.Rows.Add(Dr)
            HelpDT = Dt1
            SelectedId = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub lstView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstView.KeyDown
        Dim ControlNo As Integer
        If e.KeyCode = Keys.Enter Then
            If lstView.SelectedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
                txtSrch.Focus()
            Else
                SelectedValues()
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
        If e.KeyCode = Keys.Down Then
            If lstView.SelectedItems.Count = 0 Then Exit Sub
            ' Down on the last item of a full page loads the next page while rows remain. For
            ' example, page 1 of 75 rows: 30 < 75 loads offset 30. On page 3, 90 < 75 is false, so
            ' nothing happens.
            If lstView.SelectedItems(0).Index + 1 = PageSize AndAlso PAGENUMBER * PageSize < Tempds.Tables(0).Rows.Count Then
                ControlNo = PAGENUMBER * PageSize
                PAGENUMBER = PAGENUMBER + 1
                LoadPage(ControlNo)
                lstView.Focus()
            End If
        End If
        If e.KeyCode = Keys.Up Then
            If lstView.SelectedItems.Count = 0 Then Exit Sub
            If PAGENUMBER = 1 Then Exit Sub
            If lstView.SelectedItems(0).Index = 0 Then
                ' Up on the first item steps back one page. For example, PAGENUMBER 3 becomes 1,
                ' giving offset 30, and PAGENUMBER ends at 2.
                PAGENUMBER = PAGENUMBER - 2
                ControlNo = PAGENUMBER * PageSize
                PAGENUMBER = PAGENUMBER + 1
                LoadPage(ControlNo)
                lstView.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub lstView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstView.DoubleClick
        If lstView.SelectedItems.Count = 0 Then
            MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
            txtSrch.Focus()
        Else
            SelectedValues()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Sorts all of Tempds (not just the shown page) by the clicked column and replaces Tempds with
    ''' the sorted copy. It then redraws the same row offset.
    ''' </summary>
    Private Sub lstView_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstView.ColumnClick
        If sort = "ASC" Then
            sort = "DESC"
        Else
            sort = "ASC"
        End If
        Dim Dr() As DataRow
        Dim Dt As New DataSet
        Dt = Tempds.Clone
        Dr = Tempds.Tables(0).Select("1=1", lstView.Columns(e.Column).Text & " " & sort)
        For a As Integer = 0 To Dr.Length - 1
            Dim drsort As DataRow
            drsort = Dt.Tables(0).NewRow
            drsort = Dr(a)
            Dt.Tables(0).ImportRow(drsort)
        Next
        Tempds = Dt
        LoadPage(CURRENTPAGE - 1)
    End Sub

    Private Sub OptExactWith_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptExactWith.CheckedChanged
        If loadcount = 1 Then
            HighLight()
        End If
        loadcount = 1
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Emptying both datasets and resetting GuIdentity to "T" makes PopulateControls fetch from
        ' the service again, using the saved query, column and text.
        Tds.Clear()
        Tempds.Clear()
        txtSrch.Text = ""
        GuIdentity = "T"
        CmbColumns.Tag = CmbColumns.SelectedIndex
        PopulateControls(RefQuery, RefDefindex, RefDefText, "Trim Master", "", 0)
        CmbColumns.SelectedIndex = Val(CmbColumns.Tag)
    End Sub

    ''' <summary>
    ''' Ctrl+S asks for a new page size; non-numeric input gives Val 0 and is ignored.
    ''' </summary>
    Private Sub FrmPagingHelp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim nvalue As String
        If e.KeyCode = Keys.S And e.Modifiers = Keys.Control Then
            nvalue = InputBox("Enter The Pagesize", "PageSize", PageSize)
            If Val(nvalue) <> 0 Then
                Set_Pagesize(Val(nvalue))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Page buttons are recomputed from the Tempds row count, and the current row offset is kept.
    ''' For example, offset 30 with a new size of 50 shows rows 31 to 80.
    ''' </summary>
    Public Sub Set_Pagesize(ByVal pagesize_tmp As Integer)
        PageSize = pagesize_tmp
        AddPageNoCtrl(Math.Ceiling(Tempds.Tables(0).Rows.Count / PageSize))
        LoadPage(CURRENTPAGE - 1)
    End Sub

    Private Sub btnDock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDock.Click
        ' The button text holds the mode, so any text other than "Full Screen" restores the normal
        ' layout.
        If btnDock.Text = "Full Screen" Then
            Me.WindowState = FormWindowState.Maximized
            HeaderPnl.Dock = DockStyle.Top
            lstView.Dock = DockStyle.Fill
            btnDock.Text = "Close Screen "
            btnDock.Font = New Font("Comic Sans MS", 8, FontStyle.Regular)
            btnDock.ForeColor = System.Drawing.Color.DarkBlue
            btnDock.FlatStyle = FlatStyle.Flat
            lblReturn.Visible = False
        Else
            Me.WindowState = FormWindowState.Normal
            HeaderPnl.Dock = DockStyle.None
            lstView.Dock = DockStyle.None
            btnDock.Text = "Full Screen"
            btnDock.Dock = DockStyle.None
            btnDock.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            btnDock.ForeColor = System.Drawing.Color.Black
            btnDock.FlatStyle = FlatStyle.Standard
            btnDock.Width = 96
            lblReturn.BringToFront()
            lblReturn.Visible = True
        End If
        txtSrch.Focus()

    End Sub

    ''' <summary>
    ''' Each activation restores the search column and text from Selectindex and searchtext; a
    ''' changed txtSrch.Text fires TextChanged and so HighLight.
    ''' </summary>
    Private Sub FrmPagingHelp_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        CmbColumns.Text = Selectindex
        txtSrch.Text = searchtext
        txtSrch.Focus()
    End Sub

End Class
