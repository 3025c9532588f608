' Shows query results in a paged, searchable pick list. PopulateControls calls ReturnData to fill
' HelpDS, which may be filtered with a Like pattern. It then builds the list columns and the
' page-number buttons and shows the first PageSize rows in lstView. LoadPage draws any page from a
' zero-based row offset and stores that offset plus one in CURRENTPAGE; page buttons, Down-arrow
' paging, sorting and page-size changes all reuse it. Typing in txtSrch jumps to the first
' matching row in the whole table. Enter or a double click copies the chosen row into HelpDT and
' closes with DialogResult.OK.
Imports System.Xml
Public Class FrmHelpNew

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One-based number of the first row on the shown page; GoHighlight uses it to find which page
    ''' button to colour.
    ''' </summary>
    Dim pagingstart As Integer = 1
    ''' <summary>
    ''' One-based number of the last row a page may show; LoadPage caps it at the table's row count.
    ''' </summary>
    Dim Pagingfinish As Integer
    Dim controlcount As Integer = 0
    Dim Pagecount As Integer

    Dim ControlClear As Button
    Dim ControlPrevious As Button
    Dim ccount As Integer
    Dim rcount As Integer
    ''' <summary>
    ''' Set to 1 by PopulateControls and to the row offset plus one by LoadPage, so CURRENTPAGE - 1
    ''' gives back the offset of the shown page's first row.
    ''' </summary>
    Dim CURRENTPAGE As Integer = 1
    Dim PageSize As Integer = 30
    ''' <summary>
    ''' Becomes 1 once ControlPrevious holds a page button, so its colour may be reset before
    ''' another button is marked.
    ''' </summary>
    Dim clickcount As Integer = 0
    Dim clearcount As Integer = 0
    ''' <summary>
    ''' Unfiltered copy of the query result, taken in ReturnData before any Deftext filtering and
    ''' used as a fallback when the result has no tables.
    ''' </summary>
    Public Helpds_C As DataSet
    ''' <summary>
    ''' Zero until the first load or the first search-option event; it gates the one-time
    ''' HelpDS.Clear and the HighLight calls in OptExactWith_CheckedChanged.
    ''' </summary>
    Dim loadcount As Integer = 0
    Dim pageload As Integer = 0
    Dim QueryString As String

    ''' <summary>
    ''' Searches the whole HelpDS table, not just the shown page, and stops at the first row whose
    ''' chosen column matches the search text case-insensitively. The match is a prefix, a substring
    ''' or an exact value, set by the option buttons. If the loop reaches the last row without a
    ''' match, the list selection is cleared.
    ''' </summary>
    Public Sub HighLight()
        Dim SearchVal As String
        If CmbColumns.Text = "" Then
            MsgBox("Please Select a Search Field !", MsgBoxStyle.Exclamation, Me.Text)
            CmbColumns.Focus()
        Else
            SearchVal = CmbColumns.Text
            Try
                Dim i As Integer, btnvalue As DataRow
                For i = 0 To HelpDS.Tables(0).Rows.Count - 1
                    btnvalue = HelpDS.Tables(0).Rows(i)

                    If OptStartsWith.Checked = True Then
                        ' Like with a trailing "*" tests for a prefix; both sides are upper-cased,
                        ' so case is ignored.
                        If btnvalue(CmbColumns.Text).Toupper Like txtSrch.Text.Trim.ToUpper.ToString & "*" Then
                            GoHighlight(i)
                            Exit Sub
                        End If
                    ElseIf OptContaining.Checked = True Then
                        If InStr(CStr(btnvalue(CmbColumns.Text).Toupper), txtSrch.Text.Trim.ToUpper) <> 0 Then
                            GoHighlight(i)
                            Exit Sub
                        End If
                    ElseIf OptExactWith.Checked = True Then
                        If btnvalue(CmbColumns.Text).Toupper = txtSrch.Text.Trim.ToUpper Then
                            GoHighlight(i)
                            Exit Sub
                        End If
                    End If
                    If i = HelpDS.Tables(0).Rows.Count - 1 Then
                        lstView.SelectedItems.Clear()
                    End If
                    btnvalue = Nothing
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Position is the zero-based table row. With PageSize 30 and Position 45, GetPageNo(46) gives
    ''' 2, so the page starting at offset 30 loads and item 45 Mod 30 = 15 is selected.
    ''' </summary>
    Public Sub GoHighlight(ByVal Position As Integer)
        Dim PgeNo As Integer
        PgeNo = GetPageNo(Position + 1)

        If Me.CURRENTPAGE - 1 <> PgeNo Then
            LoadPage((PgeNo - 1) * Me.PageSize)
        End If

        Dim lstItem As ListViewItem
        lstItem = lstView.Items(Position Mod PageSize)
        lstItem.Focused = True
        lstItem.Selected = True

        ' Scrolls the list so the selected item can be seen.
        lstView.Items(Position Mod PageSize).EnsureVisible()

        Dim i As Integer
        For i = 0 To Panel1.Controls.Count - 1
            ' After LoadPage, pagingstart is offset plus one, so Ceiling(31 / 30) = 2 picks the
            ' button tagged 2.
            If Panel1.Controls(i).Tag = Math.Ceiling(pagingstart / PageSize) Then

                If Me.clickcount = 1 Then
                    Me.ControlPrevious.ForeColor = Color.Blue
                End If

                Me.clickcount = 1
                Me.ControlPrevious = Panel1.Controls(i)
                Panel1.Controls(i).ForeColor = Color.RosyBrown
            End If
        Next
    End Sub

    ''' <summary>
    ''' Always disposes the old buttons first; new ones are added only when there is more than one
    ''' page. Buttons are 24 pixels square and placed 25 pixels apart from x = 25. Each Tag holds
    ''' the one-based page number that myButtonHandler_Click reads.
    ''' </summary>
    Public Sub AddPageNoCtrl(ByVal Pagecount As Integer)

        Dim i As Integer
        Dim xSet As Integer = 0
        Dim YSet As Integer = 0

        CLearcontrols()
        If Pagecount > 1 Then
            For i = 0 To Pagecount - 1
                Dim ControlPage As New Button
                ControlPage.Name = i + 1
                ControlPage.Text = (i + 1).ToString
                ControlPage.Tag = i + 1
                ControlPage.Width = 24
                ControlPage.Height = 24
                ControlPage.ForeColor = Color.Blue
                ControlPage.Font = New Font("Sanserif", 7, FontStyle.Underline Or FontStyle.Bold)
                ControlPage.Location = New Point(xSet + 25, YSet)
                xSet = xSet + 25
                ControlPage.Visible = True
                ControlPage.Cursor = Cursors.Hand
                AddHandler ControlPage.Click, AddressOf Me.myButtonHandler_Click
                Me.Panel1.Controls.Add(ControlPage)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns True once the first page is shown. It returns False when the result has no tables,
    ''' when it has no rows, or on an exception. In the no-row case, Exit Function leaves the
    ''' default False after the columns, the count label and the page buttons are built.
    ''' </summary>
    Public Function PopulateControls(Optional ByVal Strqry As String = "", Optional ByVal DefIndex As String = "", Optional ByVal Deftext As String = "", Optional ByVal Selectdatafrom As String = "", Optional ByVal Helpname As String = "Help") As Boolean
        Try
            Me.CLearcontrols()
            ' HelpDS is cleared only on the first call; later calls rely on ReturnData to replace
            ' it.
            If loadcount = 0 Then
                HelpDS.Clear()
                loadcount = 1
            End If
            ReturnData(Strqry, Selectdatafrom, DefIndex, Deftext)
            If HelpDS.Tables.Count = 0 Then
                Me.lstView.Items.Clear()
                Return False
            End If
            Me.ccount = HelpDS.Tables(0).Columns.Count
            Me.rcount = HelpDS.Tables(0).Rows.Count
            ' Every population starts again on page 1: rows 1 to PageSize.
            Me.pagingstart = 1
            Me.CURRENTPAGE = 1
            Me.Pagingfinish = PageSize
            lblReturn.Text = Val(Me.rcount) & " Records Returned"
            Me.lstView.Clear()
            Me.lstView.Items.Clear()
            Me.lstView.View = View.Details
            Me.lstView.ForeColor = Color.Red
            Me.lstView.FullRowSelect = True
            Me.lstView.GridLines = True
            Me.lstView.AllowColumnReorder = True
            CmbColumns.Items.Clear()
            ' Saves the selection so CmbColChk can be refilled and then reselect the same caption.
            Dim chkSel As Object = CmbColChk.SelectedItem
            CmbColChk.Items.Clear()
            Dim nColumns As Integer
            For nColumns = 0 To HelpDS.Tables(0).Columns.Count - 1
                CmbColChk.Items.Add(Trim(StrColCap(nColumns)))
                If InStr(1, QueryString, "asc", vbTextCompare) > 0 Then
                    lstView.Columns.Add(HelpDS.Tables(0).Columns(nColumns).ColumnName, StrColWidth(nColumns), HorizontalAlignment.Left)
                    Me.lstView.Columns(nColumns).Width = CInt(StrColWidth(nColumns))
                Else
                    lstView.Columns.Add(HelpDS.Tables(0).Columns(nColumns).ColumnName, StrColWidth(nColumns), HorizontalAlignment.Left)
                    Me.lstView.Columns(nColumns).Width = CInt(StrColWidth(nColumns))
                End If
                ' Columns given a zero width stay in the grid but are not offered as search
                ' fields.
                If StrColWidth(nColumns) <> 0 Then
                    CmbColumns.Items.Add(HelpDS.Tables(0).Columns(nColumns).ColumnName)
                End If

            Next
            CmbColChk.SelectedItem = chkSel

            ' Rounds up, so 61 rows at 30 per page give 3 pages.
            Pagecount = Math.Ceiling(rcount / PageSize)
            AddPageNoCtrl(Pagecount)
            If HelpDS.Tables(0).Rows.Count = 0 Then
                Exit Function
            End If
            Dim i, j As Integer
            ' On page 1 the table index equals the list item index, so Items(i) is the row just
            ' added. The loop leaves early at the last row when there are fewer rows than
            ' PageSize.
            For i = pagingstart - 1 To Pagingfinish - 1
                lstView.Items.Add(HelpDS.Tables(0).Rows(i)(0).ToString)
                For j = 1 To ccount - 1
                    Me.lstView.Items(i).SubItems.Add(HelpDS.Tables(0).Rows(i)(j).ToString)
                Next
                If i = Me.rcount - 1 Then
                    Exit For
                End If
            Next
            If DefIndex <> "" Then
                CmbColumns.SelectedItem = DefIndex
            End If
            ' Only a default or empty header is replaced with Helpname, so a caption set elsewhere
            ' is kept.
            If lblHeader.Text = "Help" Or lblHeader.Text = "Header" Or lblHeader.Text = "" Then lblHeader.Text = Helpname
            txtSrch.Focus()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Maps a one-based row number to a one-based page: row 30 gives page 1, row 31 gives page 2.
    ''' </summary>
    Public Function GetPageNo(ByVal Row As Integer) As Integer
        Return Math.Ceiling(Row / PageSize)
    End Function

    ''' <summary>
    ''' Pageval is a zero-based row offset, not a page number. Clear removes the columns too, so
    ''' they are rebuilt before rows are added.
    ''' </summary>
    Public Sub LoadPage(ByVal Pageval As Integer)
        Me.pagingstart = Pageval + 1
        Me.Pagingfinish = Pageval + PageSize
        Me.lstView.Clear()
        Me.lstView.Items.Clear()
        Me.lstView.View = View.Details
        Dim chkSel As Object = CmbColChk.SelectedItem
        CmbColChk.Items.Clear()
        Dim nColumns As Integer
        For nColumns = 0 To HelpDS.Tables(0).Columns.Count - 1
            CmbColChk.Items.Add(Trim(StrColCap(nColumns)))
            If InStr(1, QueryString, "asc", vbTextCompare) > 0 Then
                lstView.Columns.Add(HelpDS.Tables(0).Columns(nColumns).ColumnName, StrColWidth(nColumns), HorizontalAlignment.Left)
                Me.lstView.Columns(nColumns).Width = CInt(StrColWidth(nColumns))
            Else
                lstView.Columns.Add(HelpDS.Tables(0).Columns(nColumns).ColumnName, StrColWidth(nColumns), HorizontalAlignment.Left)
                Me.lstView.Columns(nColumns).Width = CInt(StrColWidth(nColumns))
            End If
        Next
        CmbColChk.SelectedItem = chkSel

        Dim i, j, count As Integer
        count = 0
        ' Math.Min stops at the table end: with 75 rows and Pageval 60, rows 60 to 74 give 15
        ' items.
        For i = pagingstart - 1 To Math.Min(Pagingfinish, HelpDS.Tables(0).Rows.Count) - 1

            Me.lstView.Items.Add(HelpDS.Tables(0).Rows(i)(0).ToString)
            For j = 1 To ccount - 1
                ' count follows the list index apart from the table index, which starts at the
                ' page offset.
                Me.lstView.Items(count).SubItems.Add(HelpDS.Tables(0).Rows(i)(j).ToString)
            Next
            count = count + 1
            If i = Me.rcount - 1 Then
                Exit For
            End If
        Next
        Me.CURRENTPAGE = Pageval + 1
    End Sub

    Private Sub myButtonHandler_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If TypeOf sender Is Button Then
                Dim currpage As Integer
                ' Changes the button's page number into a row offset: with tag 3 and PageSize 30
                ' this loads from offset 60, rows 61 to 90.
                currpage = (Val(DirectCast(sender, Button).Tag) - 1) * PageSize
                LoadPage(currpage)

                ' Sets the last marked button back to blue before this one is marked.
                If Me.clickcount = 1 Then
                    Me.ControlPrevious.ForeColor = Color.Blue
                End If

                Me.clickcount = 1
                Me.ControlPrevious = DirectCast(sender, Button)
                DirectCast(sender, Button).ForeColor = Color.RosyBrown
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills HelpDS from ExecuateQuery, keeps an unfiltered copy in Helpds_C and, when Deftext is
    ''' given, keeps only rows whose Defindex column matches Deftext with Like. Both sides are
    ''' lower-cased, so case is ignored.
    ''' </summary>
    Public Function ReturnData(ByVal qry As String, Optional ByVal Selectdatafrom As String = "", Optional ByVal Defindex As String = "", Optional ByVal Deftext As String = "")
        Dim pertext As String
        Dim XMLdoc As New XmlDocument
        Dim boolName As String
        Dim reValue As DataRow()
        Dim dt As DataTable
        Dim i As Integer
        Try
            HelpDS = New DataSet
            HelpDS = ExecuateQuery(qry)
            Helpds_C = New DataSet
            Helpds_C = HelpDS.Copy()
            If HelpDS.Tables.Count = 0 Then
            Else
                If HelpDS.Tables(0).Rows.Count = 0 Then
                    GoTo MEND
                End If
                If Deftext = "" Then GoTo MEND

                For i = 0 To HelpDS.Tables(0).Rows.Count - 1
                    ' The For bound is read only once, so this guard ends the loop after removals
                    ' have shrunk the table.
                    If i > HelpDS.Tables(0).Rows.Count - 1 Then Exit For
                    Dim r As DataRow
                    r = HelpDS.Tables(0).Rows(i)
                    pertext = r(Defindex).ToString
                    If LCase(pertext) Like LCase(Deftext) Then
                    Else
                        HelpDS.Tables(0).Rows.RemoveAt(i)
                        ' Steps back so the row that moved into index i after RemoveAt is tested
                        ' next.
                        i = i - 1
                    End If
                    r = Nothing
                Next
MEND:
            End If
            ' With no table, the saved copy Helpds_C is restored when loadcount is nonzero.
            If HelpDS.Tables.Count = 0 Then
                MsgBox("Record Not Found")
                If loadcount <> 0 Then
                    HelpDS = Helpds_C
                    GoTo MEND1
                Else
                    GoTo MEND1
                End If
            End If
MEND1:
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    Public Function Paging_Date()
        Dim dt As DateTime
    End Function

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        SerachNow()
    End Sub

    ''' <summary>
    ''' Turns the search text into a Like pattern for ReturnData: "ab" becomes "ab*" for
    ''' starts-with, "*ab*" for containing, or stays "ab" for an exact match. It then reloads the
    ''' list filtered on the chosen column.
    ''' </summary>
    Public Sub SerachNow()
        Me.CmbColChk.SelectedItem = Me.CmbColumns.SelectedItem
        Dim deftext As String
        If OptStartsWith.Checked = True Then
            deftext = txtSrch.Text.Trim() + "*"
        ElseIf OptExactWith.Checked = True Then
            deftext = txtSrch.Text.Trim()
        ElseIf OptContaining.Checked = True Then
            deftext = "*" + txtSrch.Text.Trim() & "*"
        End If
        PopulateControls("", CmbColumns.Text, deftext, "Ds", "Help")
        txtSrch.Focus()
    End Sub

    ''' <summary>
    ''' Disposing a control removes it from Panel1's collection, so index 0 always points to the
    ''' next button until none are left.
    ''' </summary>
    Public Sub CLearcontrols()
        While Panel1.Controls.Count > 0
            Panel1.Controls(0).Dispose()
        End While
        Panel1.Controls.Clear()
    End Sub

    Private Sub txtSrch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSrch.TextChanged
        Call HighLight()
    End Sub

    Private Sub TxtPagesize_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lstView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Enter returns the selected row, Down moves focus into the list, and Escape closes without
    ''' setting a result.
    ''' </summary>
    Private Sub txtSrch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSrch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstView.SelectedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
                txtSrch.Focus()
                Exit Sub
            End If
            SelectedValues()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
        If e.KeyCode = Keys.Down Then
            lstView.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row table with one column for each list column, named by StrColName. It copies
    ''' the selected item's cell texts into it in order and stores it in HelpDT. Every caller checks
    ''' first that an item is selected.
    ''' </summary>
    Sub SelectedValues()
        Dim chkTable As New DataTable
        Dim i As Integer
        For i = 0 To lstView.Columns.Count - 1
            chkTable.Columns.Add(StrColName(i))
        Next
        Dim Return_Dr As DataRow
        Return_Dr = chkTable.NewRow
        For i = 0 To lstView.Columns.Count - 1
            Return_Dr(chkTable.Columns(i)) = lstView.SelectedItems(0).SubItems(i).Text
        Next
        chkTable.Rows.Add(Return_Dr)
        HelpDT = chkTable
    End Sub

    Private Sub lstView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstView.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstView.SelectedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
                txtSrch.Focus()
                Exit Sub
            End If
            SelectedValues()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
        If e.KeyCode = Keys.Down Then
            ' Pages forward only when the last item of a full page is selected and the next page's
            ' offset is still below the row count.
            If lstView.SelectedItems.Count > 0 AndAlso lstView.SelectedItems(0).Index + 1 = PageSize AndAlso CURRENTPAGE - 1 + PageSize < HelpDS.Tables(0).Rows.Count Then
                ' LoadPage(CURRENTPAGE - 1 + PageSize) loads the rows of the page after the one
                ' shown.
                LoadPage(CURRENTPAGE - 1 + PageSize)
                lstView.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub lstView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.DoubleClick
        If Me.lstView.SelectedItems.Count = 0 Then
            MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
            txtSrch.Focus()
            Exit Sub
        End If
        SelectedValues()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the page buttons for the current PageSize and redraws the list from the same first
    ''' row.
    ''' </summary>
    Private Sub Btnset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PageSize = PageSize
        AddPageNoCtrl(Math.Ceiling(HelpDS.Tables(0).Rows.Count / PageSize))
        LoadPage(CURRENTPAGE - 1)
    End Sub

    Private Sub btnDock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDock.Click
        ' The button's text holds the layout state; any text other than "Full Screen" takes the
        ' restore branch.
        If btnDock.Text = "Full Screen" Then
            Me.WindowState = FormWindowState.Maximized
            HeaderPnl.Dock = DockStyle.Top
            lstView.Dock = DockStyle.Fill
            lblReturn.Dock = DockStyle.Bottom
            Me.Panel1.Dock = DockStyle.Bottom
            btnDock.Text = "Close Screen "
            btnDock.Font = New Font("Comic Sans MS", 8, FontStyle.Regular)
            btnDock.ForeColor = Color.DarkBlue
            btnDock.FlatStyle = FlatStyle.Flat
            lblReturn.Visible = False
        Else
            Me.WindowState = FormWindowState.Normal
            HeaderPnl.Dock = DockStyle.None
            lstView.Dock = DockStyle.None

            btnDock.Text = "Full Screen"
            btnDock.Dock = DockStyle.None
            btnDock.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            btnDock.ForeColor = Color.Black
            btnDock.FlatStyle = FlatStyle.Standard
            btnDock.Width = 96
            lblReturn.BringToFront()
            lblReturn.Visible = True
        End If
        txtSrch.Focus()
    End Sub

    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub Panel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FrmHelpNew_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

    End Sub

    Private Sub FrmHelpNew_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    End Sub

    Private Sub FrmHelpNew_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtSrch.Focus()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Runs HelpQry again with no filter.
        PopulateControls(HelpQry, "", "", "", "Help")
    End Sub

    Private Sub FrmHelpNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+S asks for a page size; Val gives 0 for an empty, cancelled or non-numeric entry,
        ' and that leaves the size unchanged.
        If e.KeyCode = Keys.S And e.Modifiers = Keys.Control Then
            Dim btnact As String
            btnact = InputBox("Enter The Pagesize", "PageSize", PageSize)
            If Val(btnact) = 0 Then Exit Sub
            Set_Pagesize(Val(btnact))
        End If
    End Sub

    ''' <summary>
    ''' Keeps the same first row: at offset 60, a new size of 50 shows rows 61 to 110, and the page
    ''' buttons are rebuilt for the new count.
    ''' </summary>
    Public Sub Set_Pagesize(ByVal pagesize_tmp As Integer)
        PageSize = pagesize_tmp
        AddPageNoCtrl(Math.Ceiling(HelpDS.Tables(0).Rows.Count / PageSize))
        LoadPage(CURRENTPAGE - 1)
    End Sub

    ''' <summary>
    ''' One sort direction shared by all columns, flipped on each header click.
    ''' </summary>
    Dim sort As String = "ASC"
    Private Sub lstView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstView.ColumnClick
        If sort = "ASC" Then
            sort = "DESC"
        Else
            sort = "ASC"
        End If
        Dim DtSet As New DataSet
        DtSet = HelpDS.Clone
        Dim clickDR() As DataRow
        ' Inside brackets in a DataTable expression, "\" and "]" must be escaped with a backslash,
        ' so column names holding them still sort.
        clickDR = HelpDS.Tables(0).Select("1=1", "[" & lstView.Columns(e.Column).Text.Replace("\", "\\").Replace("]", "\]") & "] " & sort)
        Dim NewDR As DataRow
        Dim i As Integer
        ' Import copies the sorted rows in order into a clone of HelpDS that has the same schema
        ' but no rows. The clone then replaces HelpDS, while Helpds_C keeps the original order.
        For i = 0 To clickDR.Length - 1
            NewDR = DtSet.Tables(0).NewRow
            NewDR = clickDR(i)
            DtSet.Tables(0).ImportRow(NewDR)
        Next
        HelpDS = DtSet
        LoadPage(CURRENTPAGE - 1)
    End Sub


    ''' <summary>
    ''' Shared handler for the three search options and the field combo. The first event after
    ''' start-up only sets loadcount and does not search.
    ''' </summary>
    Private Sub OptExactWith_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptStartsWith.CheckedChanged, OptExactWith.CheckedChanged, OptContaining.CheckedChanged, CmbColumns.SelectedIndexChanged
        If loadcount = 1 Then
            Call HighLight()
        End If
        loadcount = 1
    End Sub

    Private Sub FrmHelpNew_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged

    End Sub

    Private Sub lblHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHeader.Click

    End Sub
End Class
