''' <summary>
''' Runs a lookup query through the WovenService web service and lets the user check one or more
''' rows to return. PopulateControls parses the returned XML into HelpDS and fills a details
''' ListView and two column combo boxes from StrColCap, StrColWidth and StrColName. SerachNow
''' rebuilds HelpQry from StrSelect, a LIKE filter, StrGroupBy and StrOrderBy, then calls
''' PopulateControls again with First = 2. Typing in txtSrch only highlights a row already loaded,
''' without a new query. Enter or double-click copies the checked rows into HelpDT through
''' SelectedValues, while Escape leaves HelpDT empty, and every failure path resets First, DefText
''' and FirstTimeQuery so the next load starts as a first-time load.
''' </summary>
Public Class frmHelpmulti
#Region "Declarations"
    Dim HelpObj As WovenServ.WovenService
    ''' <summary>
    ''' Text of the query being run; taken from HelpQry and, on search runs, rewritten by
    ''' QueryValidator before it is sent.
    ''' </summary>
    Dim QueryString As String
#End Region
#Region "Form Methods"
    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Sub ClearControls()
        CmbColumns.Items.Clear()
        CmbColChk.Items.Clear()
    End Sub
    ''' <summary>
    ''' Returns True only when more than one row was loaded and the list is ready for picking. It
    ''' returns False on a service error, on an empty result, and on exactly one row, which is
    ''' handed back at once through SelectedValues. IntFirst = 1 runs the cached first-time query,
    ''' and any other value runs HelpQry. IntDefColIndx picks both the filter column and the default
    ''' combo entry.
    ''' </summary>
    Function PopulateControls(ByVal IntDefColIndx As Long, ByVal Header As String, Optional ByVal IntFirst As Integer = 1, Optional ByVal StrDefText As String = "") As Boolean
        Dim IntNoOfColumns As Integer
        Dim IntNoOfRows As Integer
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        QueryString = ""

        ' A new table is made so that a selection left from an earlier call is never read as this
        ' call's result.
        HelpDT = New DataTable

        QueryString = HelpQry
        First = IntFirst
        DefText = StrDefText
        SearchHeader = Header
        Me.Text = SearchHeader
        lblHeader.Text = SearchHeader

        ' The first-time query is built only while FirstTimeQuery is blank, using QueryValidator
        ' mode 1. FDefTextIndx and FDefText are saved so btnRefresh can repeat exactly this load,
        ' and later first-time calls reuse the cached text unchanged.
        If First = 1 Then
            If Trim(FirstTimeQuery) = "" Then
                FirstTimeQuery = QueryString
                FDefTextIndx = IntDefColIndx
                FirstTimeQuery = QueryValidator(FirstTimeQuery, Trim(DefText), StrColName(IntDefColIndx), 1)
                FDefText = DefText

            Else
                FirstTimeQuery = FirstTimeQuery ' placed in case while recursion the query modifies even if first=1 constraint satisfied
            End If


            Dim objxmlFM As New Xml.XmlDocument
            Dim strxmlFM As String

            Try
                HelpDS = New DataSet
                HelpObj = New Target.WovenServ.WovenService
                ' The service returns an XML node; its OuterXml is parsed into a new XmlDocument
                ' so cnvtToDs can turn it into HelpDS.
                strxmlFM = HelpObj.ExecuteQuery(FirstTimeQuery).OuterXml
                objxmlFM.LoadXml(strxmlFM)
                HelpDS = cnvtToDs(objxmlFM)

            Catch ex As Exception
                ' On any exception the message is shown and the shared state is reset, so the next
                ' call behaves as a first-time load.
                MsgBox(ex.Message, MsgBoxStyle.Critical, Header)
                HelpDT.Clear()
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
                Return False
            End Try
        Else
            ' Search runs send the query assembled by SerachNow through QueryValidator in mode 0,
            ' with the trimmed DefText and the chosen column's name.
            QueryString = QueryValidator(QueryString, Trim(DefText), StrColName(IntDefColIndx), 0)
            Dim objXMLFM As Xml.XmlDocument
            Dim strxmlFM As String

            objXMLFM = New Xml.XmlDocument
            HelpDS = New DataSet
            Try
                HelpObj = New Target.WovenServ.WovenService
                strxmlFM = HelpObj.ExecuteQuery(QueryString).OuterXml
                objXMLFM.LoadXml(strxmlFM)
                HelpDS = cnvtToDs(objXMLFM)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Header)
                HelpDT.Clear()
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
                Return False
            End Try
        End If

        ' A result with no table and a table with no rows both count as "not found": state is
        ' reset and False is returned.
        If HelpDS.Tables.Count <> 0 Then
            If HelpDS.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Header)
                HelpDT.Clear()
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
                Return False
            End If

            IntNoOfColumns = HelpDS.Tables(0).Columns.Count
            IntNoOfRows = HelpDS.Tables(0).Rows.Count
            lblReturn.Text = Val(IntNoOfRows) & " Records Returned"
        Else
            ' IntNoOfRows has not been assigned on this path, so the label reads "0 Records
            ' Returned".
            lblReturn.Text = Val(IntNoOfRows) & " Records Returned"
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Header)
            HelpDT.Clear()
            QueryString = ""
            First = 1
            DefText = ""
            FirstTimeQuery = ""
            txtSrch.Clear()
            Return False
        End If

        ' Clear removes the columns as well as the items, so the columns are rebuilt on every
        ' call.
        lstView.Clear()
        lstView.Items.Clear()
        lstView.View = View.Details
        lstView.ForeColor = Color.Red
        lstView.FullRowSelect = True

        lstView.GridLines = True

        lstView.AllowColumnReorder = True
        ClearControls()

        ' Every result column goes into CmbColChk and the ListView, but only columns with non-zero
        ' width go into CmbColumns. The two combos therefore index differently: with widths 0, 100
        ' and 80, CmbColumns index 0 is result column 1. This is why the code keeps CmbColChk in
        ' step by caption and uses its SelectedIndex to index StrColName.
        For I = 0 To IntNoOfColumns - 1
            CmbColChk.Items.Add(Trim(StrColCap(I)))
            If InStr(1, QueryString, "asc", vbTextCompare) > 0 Then
                lstView.Columns.Add(Trim(StrColCap(I)), StrColWidth(I), HorizontalAlignment.Left)
                lstView.Columns(I).Width = StrColWidth(I)
            Else
                lstView.Columns.Add(Trim(StrColCap(I)), StrColWidth(I), HorizontalAlignment.Left)
                lstView.Columns(I).Width = StrColWidth(I)
            End If
            If StrColWidth(I) <> 0 Then
                CmbColumns.Items.Add(Trim(StrColCap(I)))
            End If
        Next


        ' Column 0 becomes the item text and columns 1 onward become sub-items, so SubItems(K)
        ' lines up with result column K.
        For J = 0 To IntNoOfRows - 1
            lstView.Items.Add(HelpDS.Tables(0).Rows(J)(0).ToString)

            For K = 1 To IntNoOfColumns - 1


                lstView.Items(J).SubItems.Add(HelpDS.Tables(0).Rows(J)(K).ToString)

            Next
        Next

        ' Both combos are matched by caption text. Assigning txtSrch raises TextChanged, which
        ' runs SelectVal to highlight a match for the default text.
        CmbColumns.SelectedItem = StrColCap(IntDefColIndx)
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        txtSrch.Text = DefText

        ' A single row is returned straight away as the whole of HelpDS.Tables(0) through the
        ' RetImd path. False is returned even though HelpDT then holds the result.
        If HelpDS.Tables(0).Rows.Count = 1 Then
            Cancelled = False
            RetImd = True
            SelectedValues()
            Return False
        End If
        Return True
    End Function
    Sub SerachNow(ByVal StrActiveColby As String)
        Dim StrSrch As String
        ' Single quotes are doubled so the text stays inside the SQL literal: O'Neil becomes
        ' 'O''Neil%' under "starts with".
        Dim StrSrchText As String = Replace(Trim(txtSrch.Text), "'", "''")
        CmbColChk.SelectedItem = CmbColumns.SelectedItem

        If OptStartsWith.Checked = True Then
            Dim myarr As Object
            Dim arr As String
            Dim darr As String

            ' When StrWhere has no "like", the new condition is appended with And. Otherwise the
            ' text before the first "like" is reversed and split on "dna", the reversed "and", to
            ' find the column name after the last "and". StrWhere is cut at that name so the old
            ' LIKE is replaced. Example: " where a=1 and name like 'x%'" yields " where a=1 and
            ' Col Like 'txt%'". With no "and" before the "like", a fresh " where" is started.
            If Len(StrWhere) <> 0 Then
                If InStr(1, StrWhere, "like", vbTextCompare) > 0 Then
                    myarr = Split(StrWhere, "like", , vbTextCompare)
                    darr = StrReverse(myarr(0))
                    If InStr(1, darr, "dna", vbTextCompare) > 0 Then
                        myarr = Split(darr, "dna", , vbTextCompare)
                        arr = StrReverse(myarr(0))
                        myarr = Split(StrWhere, arr, , vbTextCompare)

                        StrSrch = myarr(0) & " " & StrColName(CmbColChk.SelectedIndex) & " Like '" & StrSrchText & "%'"
                    Else
                        StrSrch = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & StrSrchText & "%'"
                    End If
                Else
                    StrSrch = StrWhere & " And " & StrColName(CmbColChk.SelectedIndex) & " Like '" & StrSrchText & "%'"
                End If
            Else
                StrSrch = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & StrSrchText & "%'"
            End If

        End If

        ' Same clause surgery as above, but with no % wildcard, so the typed text must match the
        ' whole value.
        If OptExactWith.Checked = True Then
            Dim myarr As Object
            Dim arr As String
            Dim darr As String
            If Len(StrWhere) <> 0 Then
                If InStr(1, StrWhere, "like", vbTextCompare) > 0 Then
                    myarr = Split(StrWhere, "like", , vbTextCompare)
                    darr = StrReverse(myarr(0))
                    If InStr(1, darr, "dna", vbTextCompare) > 0 Then
                        myarr = Split(darr, "dna", , vbTextCompare)
                        arr = StrReverse(myarr(0))
                        myarr = Split(StrWhere, arr, , vbTextCompare)

                        StrSrch = myarr(0) & " " & StrColName(CmbColChk.SelectedIndex) & " Like '" & StrSrchText & "'"
                    Else
                        StrSrch = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & StrSrchText & "'"

                    End If
                Else
                    StrSrch = StrWhere & " And " & StrColName(CmbColChk.SelectedIndex) & " Like '" & StrSrchText & "'"
                End If
            Else
                StrSrch = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & StrSrchText & "'"
            End If

        End If

        ' Same clause surgery again, with % on both sides so the text may appear anywhere in the
        ' value.
        If OptContaining.Checked = True Then
            Dim myarr As Object
            Dim arr As String
            Dim darr As String

            If Len(StrWhere) <> 0 Then
                If InStr(1, StrWhere, "like", vbTextCompare) > 0 Then
                    myarr = Split(StrWhere, "like", , vbTextCompare)
                    darr = StrReverse(myarr(0))
                    If InStr(1, darr, "dna", vbTextCompare) > 0 Then
                        myarr = Split(darr, "dna", , vbTextCompare)
                        arr = StrReverse(myarr(0))
                        myarr = Split(StrWhere, arr, , vbTextCompare)
                        StrSrch = myarr(0) & " " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & StrSrchText & "%'"
                    Else
                        StrSrch = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & StrSrchText & "%'"
                    End If
                Else
                    StrSrch = StrWhere & " And " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & StrSrchText & "%'"
                End If
            Else
                StrSrch = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & StrSrchText & "%'"
            End If

        End If
        ' ShipDt is filtered as text in SQL Server style 103 (dd/mm/yyyy), the form a user types.
        ' Sorting uses style 112 (yyyymmdd), whose text order is date order.
        StrSrch = StrSrch.Replace("ShipDt", "Convert(Varchar(10),ShipDt,103)")

        ' With an empty column name StrOrderBy is not touched, so the previous ordering stays in
        ' force.
        If Len(StrActiveColby) > 0 Then
            StrOrderBy = " Order by " & StrActiveColby
            StrOrderBy = StrOrderBy.Replace("ShipDt", "Convert(Varchar(10),ShipDt,112)")
            If RdoAsc.Checked = True Then
                StrOrderBy = StrOrderBy & " Asc"
            Else
                StrOrderBy = StrOrderBy & " Desc"
            End If
        End If
        DefText = Trim(txtSrch.Text)

        ' PopulateControls is passed an empty default text, so it overwrites the DefText set just
        ' above and clears txtSrch once the search has run.
        HelpQry = StrSelect + StrSrch + StrGroupBy + StrOrderBy
        PopulateControls(CmbColChk.SelectedIndex, SearchHeader, 2, "")
        txtSrch.Focus()
    End Sub
    ''' <summary>
    ''' Clearing FirstTimeQuery makes the next opening of the dialog build its first-time query
    ''' afresh.
    ''' </summary>
    Private Sub frmHelp_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        HelpObj.Dispose()
        FirstTimeQuery = ""
    End Sub
    Private Sub frmHelp_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtSrch.Focus()
    End Sub
#End Region
#Region "Contols Methods"
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' Searches and orders by the column currently chosen in the combo.
        SerachNow(StrColName(CmbColChk.SelectedIndex))
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Because FirstTimeQuery is still set, this repeats the cached first load with the saved
        ' column index and default text, and "starts with" is reselected.
        PopulateControls(FDefTextIndx, SearchHeader, 1, FDefText)
        OptStartsWith.Checked = True
        txtSrch.Focus()
    End Sub
    Private Sub btnDock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDock.Click
        ' The button's caption holds the toggle state; any caption other than "Full Screen" is
        ' treated as the docked state and restores the normal layout.
        If btnDock.Text = "Full Screen" Then
            Me.WindowState = FormWindowState.Maximized
            Me.HeaderPnl.Dock = DockStyle.Top
            lstView.Dock = DockStyle.Fill
            btnDock.Text = "Close Screen "
            btnDock.Font = New Font("Comic Sans MS", 8, FontStyle.Regular)
            btnDock.ForeColor = Color.DarkBlue
            btnDock.FlatStyle = FlatStyle.Flat
            lblReturn.Visible = False
            lblLog.SendToBack()
        Else
            Me.WindowState = FormWindowState.Normal
            Me.HeaderPnl.Dock = DockStyle.None
            lstView.Dock = DockStyle.None
            btnDock.Text = "Full Screen"
            btnDock.Dock = DockStyle.None
            btnDock.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            btnDock.ForeColor = Color.Black
            btnDock.FlatStyle = FlatStyle.Standard
            btnDock.Width = 96
            lblReturn.BringToFront()
            lblReturn.Visible = True
            lblLog.BringToFront()
        End If
        txtSrch.Focus()
    End Sub
#End Region
#Region "Grip Retrun Selection"
    ''' <summary>
    ''' Sets HelpDT to one of three things: an empty table when cancelled, the whole single-row
    ''' result when RetImd is set, or a table of the checked rows.
    ''' </summary>
    Sub SelectedValues()
        Dim I As Integer
        Dim J As Integer
        If Cancelled = False Then
            Dim dr As DataRow
            Dim dt As DataTable
            If RetImd = False Then
                dt = New DataTable
                For I = 0 To lstView.Columns.Count - 1
                    ' Column names are lower-cased, and cells are copied by position from
                    ' SubItems(J). This depends on the ListView columns following StrColName
                    ' order, as PopulateControls builds them.
                    dt.Columns.Add(LCase(StrColName(I)))
                Next
                For I = 0 To lstView.Items.Count - 1
                    If lstView.Items(I).Checked = True Then
                        dr = dt.NewRow
                        For J = 0 To lstView.Columns.Count - 1
                            dr(dt.Columns(J)) = lstView.Items(I).SubItems(J).Text
                        Next

                        dt.Rows.Add(dr)
                    End If
                Next

                HelpDT = dt
            Else
                ' RetImd is cleared so later calls go back to building from checked rows, and the
                ' state is reset as on the other exit paths.
                RetImd = False
                HelpDT = HelpDS.Tables(0)
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
            End If
        Else
            ' A cancelled pick yields a table with no columns and no rows.
            Dim Dt As New DataTable
            HelpDT = Dt
        End If
    End Sub
#End Region
#Region "Esc Function"
    Private Sub frmHelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        EscapeFunction(sender, e)
    End Sub
    ''' <summary>
    ''' Escape marks the pick as cancelled, sets the empty HelpDT and closes without setting
    ''' DialogResult to OK.
    ''' </summary>
    Sub EscapeFunction(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Cancelled = True
            SelectedValues()
            Me.Close()
        End If
    End Sub
#End Region
#Region "ListView Methods"
    ''' <summary>
    ''' Only checked rows are returned, so a merely highlighted row is not enough to accept.
    ''' </summary>
    Private Sub lstView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.DoubleClick
        If lstView.CheckedItems.Count = 0 Then
            MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Text)
            txtSrch.Focus()
            Exit Sub
        End If
        Cancelled = False
        Call SelectedValues()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter accepts the checked rows, and Down moves focus into the list so rows can be checked
    ''' from the keyboard.
    ''' </summary>
    Private Sub txtSrch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSrch.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            If lstView.CheckedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Text)
                txtSrch.Focus()
            Else
                Cancelled = False
                Call SelectedValues()
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Down Then
            lstView.Focus()
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.EscapeFunction(sender, e)
        End If
    End Sub
    Private Sub txtSrch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSrch.TextChanged
        Call SelectVal()
    End Sub
    ''' <summary>
    ''' Highlights rows locally without querying. It walks the loaded rows and selects, focuses and
    ''' scrolls to the first whose cell in the chosen column starts with, equals or contains the
    ''' typed text, ignoring case. Rows before the match are deselected and rows after it are left
    ''' as they are. For "ab" over "XAB" and "ABC" under "starts with", row 0 is deselected and row
    ''' 1 selected.
    ''' </summary>
    Sub SelectVal()
        Dim I As Integer
        Dim IntIndex As Integer
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        IntIndex = CmbColChk.SelectedIndex
        If OptStartsWith.Checked = True Then
            For I = 0 To lstView.Items.Count - 1
                ' Left with the typed length compares prefixes; empty text takes zero characters,
                ' so the first row always matches.
                If Microsoft.VisualBasic.Left(UCase(lstView.Columns(IntIndex).ListView.Items(I).SubItems(IntIndex).Text), Len(txtSrch.Text)) = UCase(txtSrch.Text) Then
                    With lstView.Items(I)
                        .Focused = True
                        .Selected = True
                    End With
                    lstView.Items(I).EnsureVisible()
                    Exit Sub
                Else
                    lstView.Items(I).Selected = False
                End If
            Next
        End If
        If OptExactWith.Checked = True Then
            For I = 0 To lstView.Items.Count - 1
                If UCase(lstView.Columns(IntIndex).ListView.Items(I).SubItems(IntIndex).Text) = UCase(txtSrch.Text) Then
                    With lstView.Items(I)
                        .Focused = True
                        .Selected = True
                    End With
                    lstView.Items(I).EnsureVisible()
                    Exit Sub
                Else
                    lstView.Items(I).Selected = False
                End If
            Next
        End If

        If OptContaining.Checked = True Then
            For I = 0 To lstView.Items.Count - 1
                ' InStr gives a position, and any non-zero value counts as a match; empty search
                ' text returns 1 and so matches the first row.
                If InStr(UCase(lstView.Columns(IntIndex).ListView.Items(I).SubItems(IntIndex).Text), UCase(txtSrch.Text)) Then
                    With lstView.Items(I)
                        .Focused = True
                        .Selected = True
                    End With
                    lstView.Items(I).EnsureVisible()
                    Exit Sub
                Else
                    lstView.Items(I).Selected = False
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Re-runs the highlight so it follows the newly chosen column.
    ''' </summary>
    Private Sub CmbColumns_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbColumns.SelectionChangeCommitted
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        Call SelectVal()
    End Sub
    Private Sub lstView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstView.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            If lstView.CheckedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Text)
                txtSrch.Focus()
            Else
                Cancelled = False
                Call SelectedValues()
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.EscapeFunction(sender, e)
        End If
    End Sub
    Private Sub lstView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstView.ColumnClick
        ' Clicking a header picks that column by caption and runs a server search ordered by it.
        CmbColumns.SelectedItem = Trim(lstView.Columns(e.Column).Text)
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        btnGo_Click(sender, e)

    End Sub
    Private Sub lstView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstView.SelectedIndexChanged

    End Sub
    Private Sub lstView_ImeModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.ImeModeChanged

    End Sub
    Private Sub lstView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.Click

    End Sub
    ''' <summary>
    ''' Activating a row flips the check box of the first selected item, so rows can be checked
    ''' without clicking the box.
    ''' </summary>
    Private Sub lstView_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.ItemActivate
        If lstView.SelectedItems.Count > 0 Then
            If lstView.SelectedItems(0).Checked = True Then
                lstView.SelectedItems(0).Checked = False
            Else
                lstView.SelectedItems(0).Checked = True
            End If
        End If
    End Sub
    Private Sub lstView_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstView.ItemCheck

    End Sub
    Private Sub lstView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstView.ItemDrag

    End Sub
#End Region

End Class
