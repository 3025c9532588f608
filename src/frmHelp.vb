Imports Target.WovenServ
Imports System.Xml

''' <summary>
''' Lookup dialog that runs a query through WovenService, lists the rows in lstView, lets the user
''' filter on the server or jump to a row locally, and hands the chosen row back through HelpDT,
''' Cancelled and RetImd.
''' </summary>
Public Class frmHelp
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Service used for every query; a new instance is created on each PopulateControls call and
    ''' disposed when the form closes.
    ''' </summary>
    Dim HelpObj As WovenService
    ''' <summary>
    ''' SQL text for the current run, copied from HelpQry at the start of PopulateControls and
    ''' cleared again whenever a run fails or finds nothing.
    ''' </summary>
    Dim QueryString As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Loading and Unloading"
    '**************************************************************************************
    'Routine Name   - Form_Load
    '**************************************************************************************
    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Empties both column pickers so PopulateControls can refill them from the new result without
    ''' duplicate captions.
    ''' </summary>
    Public Sub ClearControls()
        CmbColumns.Items.Clear()
        CmbColChk.Items.Clear()
    End Sub

    ''' <summary>
    ''' Runs the lookup query and fills the list and pickers; returns True only when two or more
    ''' rows are shown, and False on a service error, on no rows, or when a single row was
    ''' auto-selected through SelectedValues.
    ''' </summary>
    Public Function PopulateControls(ByVal IntDefColIndx As Long, ByVal Header As String, Optional ByVal IntFirst As Integer = 1, Optional ByVal StrDefText As String = "", Optional ByVal Refresh As Boolean = True) As Boolean
        Dim i, r As Integer
        QueryString = ""
        HelpDT = New DataTable
        QueryString = HelpQry
        First = IntFirst
        DefText = StrDefText
        SearchHeader = Header
        Me.Text = SearchHeader
        lblHeader.Text = SearchHeader
        ' IntFirst = 1 is the opening or refresh run, which reuses FirstTimeQuery; any other value
        ' (SerachNow passes 2) validates and runs the freshly built HelpQry instead.
        If First = 1 Then
            If Refresh = True Then
                StrWhere = ""
                StrGroupBy = ""
                StrOrderBy = ""
            End If
            ' FirstTimeQuery is built and validated only once, so a later refresh returns to the
            ' original unfiltered result; the form's Closing handler clears it so the next opening
            ' rebuilds it.
            If Trim(FirstTimeQuery) = "" Then
                FirstTimeQuery = QueryString
                ' FDefTextIndx and FDefText remember the opening column and text so btnRefresh can
                ' rebuild the first view.
                FDefTextIndx = IntDefColIndx
                FirstTimeQuery = QueryValidator(FirstTimeQuery, Trim(DefText), StrColName(IntDefColIndx), 1)
                FDefText = DefText
            Else
                FirstTimeQuery = FirstTimeQuery
            End If
            Dim xmlDoc As New XmlDocument
            Try
                HelpDS = New DataSet
                HelpObj = New WovenService
                HelpDS = HelpObj.ReturnDatasetFromQuery(FirstTimeQuery)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Header)
                HelpDT.Clear()
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
                Return False
            End Try

        Else
            QueryString = QueryValidator(QueryString, Trim(DefText), StrColName(IntDefColIndx), 0)
            Dim xmlDoc As New XmlDocument
            HelpDS = New DataSet
            Try
                HelpObj = New WovenService
                HelpDS = HelpObj.ReturnDatasetFromQuery(QueryString)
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
        ' An empty result gets the same reset as a failure, so the next search starts over from
        ' the first query.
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
            ' i (column count) and r (row count) drive both fill loops below.
            i = HelpDS.Tables(0).Columns.Count
            r = HelpDS.Tables(0).Rows.Count
            lblReturn.Text = Val(r) & " Records Returned"
        Else
            lblReturn.Text = Val(r) & " Records Returned"
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Header)
            HelpDT.Clear()
            QueryString = ""
            First = 1
            DefText = ""
            FirstTimeQuery = ""
            txtSrch.Clear()
            Return False
        End If
        lstView.Clear()
        lstView.Items.Clear()
        lstView.View = View.Details
        lstView.ForeColor = Color.Red
        lstView.FullRowSelect = True
        lstView.GridLines = True
        lstView.AllowColumnReorder = True
        ClearControls()
        ' Every result column gets a list column and a CmbColChk entry, so CmbColChk indexes line
        ' up with StrColName; only columns with a nonzero width appear in CmbColumns, which keeps
        ' hidden key columns out of the visible picker.
        For c = 0 To i - 1
            CmbColChk.Items.Add(Trim(StrColCap(c)))

            If InStr(1, QueryString, "asc", vbTextCompare) > 0 Then
                lstView.Columns.Add(Trim(StrColCap(c)), StrColWidth(c), HorizontalAlignment.Left)
                lstView.Columns(c).Width = StrColWidth(c)
            Else
                lstView.Columns.Add(Trim(StrColCap(c)), StrColWidth(c), HorizontalAlignment.Left)
                lstView.Columns(c).Width = StrColWidth(c)
            End If
            If StrColWidth(c) <> 0 Then
                CmbColumns.Items.Add(Trim(StrColCap(c)))
            End If
        Next
        ' Column 0 becomes the item text and the remaining columns become subitems, so SubItems(k)
        ' matches result column k.
        For Row = 0 To r - 1
            lstView.Items.Add(HelpDS.Tables(0).Rows(Row).Item(0).ToString())
            For Col = 1 To i - 1 'For Loop 1
                lstView.Items(Row).SubItems.Add(HelpDS.Tables(0).Rows(Row).Item(Col).ToString())
            Next 'For Loop 1
        Next 'For Loop
        ' Selecting by caption text syncs both pickers to the default search column; CmbColChk
        ' then supplies the index used by SerachNow and SelectVal.
        CmbColumns.SelectedItem = StrColCap(IntDefColIndx)
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        txtSrch.Text = DefText
        ' A single match is returned at once: RetImd makes SelectedValues hand back the whole
        ' result table, and returning False tells the caller not to show the dialog.
        If HelpDS.Tables(0).Rows.Count = 1 Then
            Cancelled = False
            RetImd = True
            SelectedValues()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Builds a WHERE clause from the search text and the option buttons, appends an optional ORDER
    ''' BY, stores the query in HelpQry and reruns it through PopulateControls.
    ''' </summary>
    Public Sub SerachNow(ByVal StrActiveColby As String)
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        Dim SQLColList As String
        ' Single quotes are doubled so the text can sit inside a SQL string literal, e.g. O'Brien
        ' becomes O''Brien.
        Dim SrchText As String = Trim(txtSrch.Text).Replace("'", "''")
        If OptStartsWith.Checked = True Then
            If Not Len(StrWhere) = 0 Then
                ' When StrWhere already has a LIKE condition, the text after the last AND before
                ' that LIKE is found by reversing the string and searching for "dna", and
                ' everything before it is kept. Example: " where X=1 and B like 'y%'" keeps "
                ' where X=1 and" and appends the new column's LIKE, replacing the old condition.
                If InStr(1, StrWhere, "like", vbTextCompare) > 0 Then
                    ''When where condition is more than one then
                    Dim strNw As Object
                    Dim strNw1 As String
                    Dim strNw2 As String
                    strNw = Split(StrWhere, "like", , vbTextCompare)
                    strNw1 = StrReverse(strNw(0))
                    If InStr(1, strNw1, "dna", vbTextCompare) > 0 Then
                        strNw = Split(strNw1, "dna", , vbTextCompare)
                        strNw2 = StrReverse(strNw(0))
                        strNw = Split(StrWhere, strNw2, , vbTextCompare)
                        SQLColList = strNw(0) & " " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "%'"
                    Else
                        SQLColList = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "%'"
                    End If

                Else
                    ''When only one where condition------
                    SQLColList = StrWhere & " And " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "%'"

                End If
            Else
                SQLColList = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "%'"
            End If

        End If
        ' Exact match uses LIKE with no wildcards, so only the whole value matches.
        If OptExactWith.Checked = True Then
            If Not Len(StrWhere) = 0 Then
                If InStr(1, StrWhere, "like", vbTextCompare) > 0 Then
                    ''When where condition is more than one then
                    Dim strNw As Object
                    Dim strNw1 As String
                    Dim strNw2 As String
                    strNw = Split(StrWhere, "like", , vbTextCompare)
                    strNw1 = StrReverse(strNw(0))
                    If InStr(1, strNw1, "dna", vbTextCompare) > 0 Then
                        strNw = Split(strNw1, "dna", , vbTextCompare)
                        strNw2 = StrReverse(strNw(0))
                        strNw = Split(StrWhere, strNw2, , vbTextCompare)
                        SQLColList = strNw(0) & " " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "'"
                    Else
                        SQLColList = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "'"
                    End If

                Else
                    ''When only one where condition------
                    SQLColList = StrWhere & " And " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "'"

                End If
            Else
                SQLColList = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '" & SrchText & "'"
            End If


        End If
        ' Containing wraps the text in % on both sides, so ab also matches xaby.
        If OptContaining.Checked = True Then
            If Not Len(StrWhere) = 0 Then
                If InStr(1, StrWhere, "like", vbTextCompare) > 0 Then
                    'When where condition is more than one then
                    Dim strNw As Object
                    Dim strNw1 As String
                    Dim strNw2 As String
                    strNw = Split(StrWhere, "like", , vbTextCompare)
                    strNw1 = StrReverse(strNw(0))
                    If InStr(1, strNw1, "dna", vbTextCompare) > 0 Then
                        strNw = Split(strNw1, "dna", , vbTextCompare)
                        strNw2 = StrReverse(strNw(0))
                        strNw = Split(StrWhere, strNw2, , vbTextCompare)
                        SQLColList = strNw(0) & " " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & SrchText & "%'"
                    Else
                        SQLColList = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & SrchText & "%'"
                    End If

                Else
                    'When only one where condition------
                    SQLColList = StrWhere & " And " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & SrchText & "%'"

                End If
            Else
                SQLColList = " where " & StrColName(CmbColChk.SelectedIndex) & " Like '%" & SrchText & "%'"
            End If
        End If
        ' ShipDt is compared through SQL Server CONVERT style 103 (dd/mm/yyyy text), so typed
        ' dates match in that form.
        SQLColList = SQLColList.Replace("ShipDt", "Convert(Varchar(10),ShipDt,103)")
        If Len(StrActiveColby) > 0 Then
            StrOrderBy = " Order by " & StrActiveColby
            ' For sorting, style 112 (yyyymmdd) is used instead, because that text order is also
            ' date order.
            StrOrderBy = StrOrderBy.Replace("ShipDt", "Convert(Varchar(10),ShipDt,112)")
            If RdoAsc.Checked = True Then
                StrOrderBy = StrOrderBy & " Asc"
            Else
                StrOrderBy = StrOrderBy & " Desc"
            End If
        End If
        ' HelpQry is where PopulateControls reads the query from, so the search only takes effect
        ' through the call that follows.
        HelpQry = StrSelect & SQLColList & StrGroupBy & StrOrderBy
        DefText = Trim(txtSrch.Text)
        ' IntFirst = 2 sends PopulateControls down the validate-and-run path instead of reusing
        ' FirstTimeQuery.
        PopulateControls(CmbColChk.SelectedIndex, SearchHeader, 2, "", True)
        txtSrch.Focus()
    End Sub
    Private Sub frmHelp_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        HelpObj.Dispose()
        ' Clearing FirstTimeQuery makes the next opening build the first query again.
        FirstTimeQuery = ""

    End Sub


#End Region
    Private Sub frmHelp_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtSrch.Focus()
    End Sub



    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        SerachNow(StrColName(CmbColChk.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Runs the current search and then repopulates with IntFirst = 1, which clears StrWhere,
    ''' StrGroupBy and StrOrderBy and shows the cached first result with the opening column.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        SerachNow(StrColName(CmbColChk.SelectedIndex))
        PopulateControls(FDefTextIndx, SearchHeader, 1, "", True)
        OptStartsWith.Checked = True
        txtSrch.Focus()
    End Sub

    Private Sub btnDock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDock.Click

        ' The button caption doubles as the toggle state, so the text compared here must match the
        ' caption set in the other branch.
        If btnDock.Text = "Full Screen" Then
            Me.WindowState = FormWindowState.Maximized
            HeaderPnl.Dock = System.Windows.Forms.DockStyle.Top
            lstView.Dock = System.Windows.Forms.DockStyle.Fill
            btnDock.Text = "Close Screen "
            btnDock.Font = New System.Drawing.Font("Comic Sans MS", 8.0!, System.Drawing.FontStyle.Regular)
            btnDock.ForeColor = System.Drawing.Color.DarkBlue
            btnDock.FlatStyle = Windows.Forms.FlatStyle.Flat
            lblReturn.Visible = False
            lblLog.SendToBack()

        Else
            Me.WindowState = FormWindowState.Normal
            HeaderPnl.Dock = System.Windows.Forms.DockStyle.None
            lstView.Dock = System.Windows.Forms.DockStyle.None
            btnDock.Text = "Full Screen"
            btnDock.Dock = System.Windows.Forms.DockStyle.None
            btnDock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
            btnDock.ForeColor = System.Drawing.Color.Black
            btnDock.FlatStyle = Windows.Forms.FlatStyle.Standard
            ' The width is reset because the caption and font change between the two modes.
            btnDock.Width = 96
            lblReturn.BringToFront()
            lblReturn.Visible = True
            lblLog.BringToFront()
        End If
        txtSrch.Focus()
    End Sub
    ''' <summary>
    ''' Publishes the outcome in one of three ways: the highlighted row as a one-row table in
    ''' modHelp.HelpDT, the whole result table after an auto-select, or an empty table when
    ''' cancelled.
    ''' </summary>
    Public Sub SelectedValues()
        If Cancelled = False Then
            If RetImd = False Then
                Dim HelpDT As New DataTable
                Dim hRow As DataRow
                ' Columns are named from StrColName by position, so callers read values by
                ' database column name rather than by caption.
                For c = 0 To lstView.Columns.Count - 1
                    HelpDT.Columns.Add(StrColName(c))
                Next
                hRow = HelpDT.NewRow
                For k As Integer = 0 To lstView.Columns.Count - 1
                    ' Requires a selected item; every caller checks SelectedItems.Count first,
                    ' except the single-row path, which does not use this branch.
                    hRow(HelpDT.Columns(k)) = lstView.SelectedItems.Item(0).SubItems(k).Text
                Next
                HelpDT.Rows.Add(hRow)
                modHelp.HelpDT = HelpDT
            Else
                ' The auto-select path resets RetImd and the search state so the next lookup
                ' starts fresh.
                RetImd = False
                HelpDT = HelpDS.Tables(0)
                QueryString = ""
                First = 1
                DefText = ""
                FirstTimeQuery = ""
            End If
        Else
            ' Callers see cancellation as an empty HelpDT.
            Dim HelpDT As New DataTable
            modHelp.HelpDT = HelpDT
        End If

    End Sub
    Private Sub frmHelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        EscapeFunction(sender, e)
    End Sub
    ''' <summary>
    ''' Escape cancels, publishes the empty result and closes; the list and the search box route
    ''' their keys here as well.
    ''' </summary>
    Public Sub EscapeFunction(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Cancelled = True
            SelectedValues()
            Me.Close()
        End If
    End Sub
    Private Sub lstView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.DoubleClick
        If lstView.SelectedItems.Count = 0 Then
            MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
            txtSrch.Focus()
            Exit Sub
        End If
        Cancelled = False
        SelectedValues()
        ' Setting DialogResult before Close lets a ShowDialog caller tell a pick from a cancel.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtSrch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSrch.KeyDown
        ' Enter picks the row that SelectVal highlighted while typing; Down moves focus into the
        ' list so the user can pick another row.
        If e.KeyCode = Keys.Enter Then
            If lstView.SelectedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
                txtSrch.Focus()
                Exit Sub
            End If
            Cancelled = False
            SelectedValues()
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        ElseIf e.KeyCode = Keys.Down Then
            lstView.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            EscapeFunction(sender, e)
        End If
    End Sub
    Private Sub txtSrch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSrch.TextChanged
        SelectVal()
    End Sub

    ''' <summary>
    ''' Searches only the rows already loaded, case-insensitively through UCase, selects and scrolls
    ''' to the first match in the chosen column and deselects rows before it; with no match every
    ''' row ends up deselected.
    ''' </summary>
    Public Sub SelectVal()
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        Dim indx As Integer
        indx = CmbColChk.SelectedIndex

        If OptStartsWith.Checked = True Then
            For i = 0 To lstView.Items.Count - 1
                ' Compares the first Len(search) characters, so empty text matches the first row.
                If Microsoft.VisualBasic.Left(UCase(lstView.Columns(indx).ListView.Items(i).SubItems(indx).Text), Len(txtSrch.Text)) = UCase(txtSrch.Text) Then
                    With lstView.Items(i)
                        .Focused = True
                        .Selected = True
                    End With
                    lstView.Items(i).EnsureVisible()
                    Return
                End If
                lstView.Items(i).Selected = False
            Next

        End If
        If OptExactWith.Checked = True Then
            For i = 0 To lstView.Items.Count - 1
                If UCase(lstView.Columns(indx).ListView.Items(i).SubItems(indx).Text) = UCase(txtSrch.Text) Then
                    With lstView.Items(i)
                        .Focused = True
                        .Selected = True

                    End With
                    lstView.Items(i).EnsureVisible()
                    Return
                End If
                lstView.Items(i).Selected = False
            Next
        End If
        If OptContaining.Checked = True Then
            For i = 0 To lstView.Items.Count - 1
                If InStr(UCase(lstView.Columns(indx).ListView.Items(i).SubItems(indx).Text), UCase(txtSrch.Text), vbBinaryCompare) Then
                    With lstView.Items(i)
                        .Focused = True
                        .Selected = True
                    End With
                    lstView.Items(i).EnsureVisible()
                    Return
                End If
                lstView.Items(i).Selected = False
            Next
        End If
    End Sub


    ''' <summary>
    ''' Keeps CmbColChk in step with the visible picker, then re-runs the local search on the new
    ''' column.
    ''' </summary>
    Private Sub CmbColumns_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbColumns.SelectionChangeCommitted
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        SelectVal()
    End Sub

    Private Sub lstView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstView.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstView.SelectedItems.Count = 0 Then
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
                txtSrch.Focus()
                Exit Sub
            End If
            Cancelled = False
            SelectedValues()
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
        If e.KeyCode = Keys.Escape Then
            EscapeFunction(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Clicking a header makes that column the search and sort column and reruns the server query,
    ''' ordered by it in the direction set by RdoAsc.
    ''' </summary>
    Private Sub lstView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstView.ColumnClick
        CmbColumns.SelectedItem = Trim(lstView.Columns(e.Column).Text)
        CmbColChk.SelectedItem = CmbColumns.SelectedItem


        btnGo_Click(sender, e)
    End Sub

    Private Sub lstView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstView.SelectedIndexChanged

    End Sub


    Private Sub lstView_ImeModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.ImeModeChanged

    End Sub

    Private Sub CmbColumns_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbColumns.SelectedIndexChanged

    End Sub
End Class
