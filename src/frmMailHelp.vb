''' <summary>
''' A lookup dialog that reads the default Outlook contacts folder into a DataTable and lists name,
''' e-mail, company and business phone in a ListView. A caller can call PopulateControls directly,
''' or search() can call it with a pattern built from the match option and the column chosen in
''' CmbColumns. Typing in txtSrch only highlights the first matching row already shown; it does not
''' reload. Enter, a double-click or Escape copies the selected row's e-mail into the public Val
''' field before the form closes. Only Enter and the double-click also set DialogResult to OK.
''' </summary>
Public Class frmMailHelp
    Inherits System.Windows.Forms.Form

    Private dr As DataRow                       'Datarow Object
    Private helpdt As DataTable                 'Datatable Object
    Private Helpds As DataSet                   'Dataset  Object
    ''' <summary>
    ''' Initialised as a field, so an Outlook application object is created when the form is
    ''' constructed, before Load runs.
    ''' </summary>
    Private outlookapp As Outlook.Application = New Outlook.ApplicationClass      'outlook application object
    Private olnamespace As Outlook.NameSpace    'outlook namespace object
    Private allcontacts As Outlook.MAPIFolder   'map folder object
    Private ccount, rcount As Integer           'Column and Row Count Integer Variables.
    ''' <summary>
    ''' Result read by the caller after the form closes; it holds the EmailId sub-item (index 1) of
    ''' the selected row.
    ''' </summary>
    Public Val As String                        'Return Value String Variable.
    Private StrWhere As String                  'String Variable
    Private noacci As Boolean                   'Boolean Variable

    ''' <summary>
    ''' Defaults to a starts-with match on the first column entry, which search() treats as
    ''' FirstName.
    ''' </summary>
    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OptStartsWith.Checked = True
        CmbColumns.SelectedIndex = 0
    End Sub
    Public Sub ClearControls()
        CmbColChk.Items.Clear()
    End Sub
    ''' <summary>
    ''' Rebuilds the whole table from Outlook on every call, then filters it with DataTable.Select.
    ''' Each argument is a LIKE prefix, and "%" is appended to each, so the default "%" matches
    ''' every row. search() passes "" for the columns it is not searching, which also matches
    ''' everything.
    ''' </summary>
    Public Sub PopulateControls(Optional ByVal searchstring As String = "%", Optional ByVal EmailString As String = "%", Optional ByVal CompanyString As String = "%")
        helpdt = New DataTable()
        Helpds = New DataSet()
        Dim d() As DataRow
        ' These locals hide the fields of the same names, so the fields are not updated here.
        Dim ccount, rcount As Integer                                      'Column and Row Count
        Dim intcount As Integer                                            'Integer Variable
        Dim contact_item As Outlook.ContactItem
        Try

            olnamespace = outlookapp.GetNamespace("MAPI")
            allcontacts = olnamespace.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderContacts)
            allcontacts.Items.Sort("FirstName")
            With helpdt.Columns
                .Add("FirstName", System.Type.GetType("System.String"))
                .Add("EmailId", System.Type.GetType("System.String"))
                .Add("Company", System.Type.GetType("System.String"))
                .Add("PhoneNo", System.Type.GetType("System.String"))
            End With
            ' Outlook item collections are 1-based, so the loop runs from 1 through Count.
            For intcount = 1 To allcontacts.Items.Count
                dr = helpdt.NewRow()                                         'Adding Datarow
                ' The cast assumes every item in the contacts folder is a ContactItem.
                contact_item = CType(allcontacts.Items.Item(intcount), Outlook.ContactItem)
                If (IsDBNull(contact_item.FirstName)) Then
                    dr("FirstName") = ""
                Else
                    dr("FirstName") = contact_item.FirstName                     'First Name
                End If
                If (IsDBNull(contact_item.Email1Address)) Then
                    dr("EmailId") = "" 'EmailId
                Else
                    dr("EmailId") = contact_item.Email1Address
                End If
                If (IsDBNull(contact_item.CompanyName)) Then
                    dr("Company") = "" 'Conpany
                Else
                    dr("Company") = contact_item.CompanyName
                End If
                If (IsDBNull(contact_item.BusinessTelephoneNumber)) Then
                    dr("PhoneNo") = "" 'Phone No
                Else
                    dr("PhoneNo") = contact_item.BusinessTelephoneNumber
                End If

                ' Each row gets its four columns in the same order as the ListView columns added
                ' below, which lets the fill loop copy by index.
                helpdt.Rows.Add(dr)

            Next intcount
            ' The table is attached only if the loop finished. If Outlook throws, the message is
            ' shown, Helpds stays without tables, and the Else branch below reports "Records Not
            ' Found".
            Helpds.Tables.Add(helpdt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If (Helpds.Tables.Count <> 0) Then
            If (Helpds.Tables(0).Rows.Count = 0) Then
                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                ' Exits before lstView is touched, so the list keeps whatever a previous call
                ' displayed.
                helpdt.Clear()
                Exit Sub
            End If
        Else
            MsgBox("Records Not Found", MsgBoxStyle.Critical)
            helpdt.Clear()
            txtSrch.Clear()
            Exit Sub
        End If
        ' Clear removes columns as well as items, which is why the four columns are re-added on
        ' each call.
        lstView.Clear()
        lstView.Items.Clear()
        lstView.View = View.Details
        lstView.ForeColor = Color.Red
        lstView.FullRowSelect = True
        lstView.GridLines = True
        lstView.AllowColumnReorder = True
        ClearControls()
        lstView.Columns.Add("FirstName", 150, HorizontalAlignment.Left)
        lstView.Columns.Add("EmailId", 300, HorizontalAlignment.Left)
        lstView.Columns.Add("Company", 100, HorizontalAlignment.Left)
        lstView.Columns.Add("Phone No", 100, HorizontalAlignment.Left)
        Dim stringv As String
        ' Single quotes in the inputs are doubled so they stay literal inside the filter. For
        ' example, CompanyString "O'Hara" gives "isnull(Company,'') like 'O''Hara%'". isnull maps
        ' a missing value to '' so that a '%' pattern still matches it.
        stringv = "FirstName like '" & Replace(searchstring, "'", "''") & "%' and isnull(EmailId,'') like '" & Replace(EmailString, "'", "''") & "%' and isnull(Company,'') like '" & Replace(CompanyString, "'", "''") & "%'"
        d = Helpds.Tables(0).Select(stringv)
        ccount = Helpds.Tables(0).Columns.Count               'Column Count
        rcount = d.Length                                         'Row Count
        If (d.Length <> 0) Then
            For rowcount = 0 To (rcount - 1)                      'Loop for Datarows
                ' Column 0 (FirstName) becomes the item text, and columns 1 to 3 become sub-items.
                ' Sub-item index n therefore matches table column n, and CmbColumns' index relies
                ' on this.
                lstView.Items.Add(d(rowcount)(0))
                For columncount = 1 To (ccount - 1)              'Loop for Datacolumns
                    lstView.Items(rowcount).SubItems.Add(d(rowcount)(columncount).ToString)
                Next
            Next
        End If
        lblReturn.Text = rcount & " Record(s) Returned"               'Label Control

    End Sub
    Private Sub frmHelp_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtSrch.Focus()
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        search()
    End Sub
    ''' <summary>
    ''' Turns the option buttons into a LIKE pattern and routes it to the argument for the chosen
    ''' column. Index 0 searches names, index 1 e-mail and index 2 company.
    ''' </summary>
    Private Function search()
        Dim strText As String

        If (OptStartsWith.Checked = True) Then
            ' With starts-with, the text "jo" becomes "jo%". PopulateControls appends another "%"
            ' to it.
            strText = txtSrch.Text + "%"
        ElseIf (OptExactWith.Checked = True) Then
            ' The exact text still reaches PopulateControls as a prefix pattern, so rows that only
            ' start with it are loaded. The loop further down removes them.
            strText = txtSrch.Text
        ElseIf (OptContaining.Checked = True) Then
            strText = "%" & txtSrch.Text & "%"
        End If
        If (CmbColumns.SelectedIndex = 0) Then
            PopulateControls(strText, "%", "%")
        ElseIf (CmbColumns.SelectedIndex = 1) Then
            PopulateControls("", strText, "%")
        ElseIf (CmbColumns.SelectedIndex = 2) Then
            PopulateControls("", "", strText)
        End If
        ' An exact search keeps only the rows whose searched column equals the text.
        If (OptExactWith.Checked = True) AndAlso (CmbColumns.SelectedIndex >= 0) Then
            ' Runs backwards so that RemoveAt does not shift the indexes still to be visited. The
            ' comparison is case-insensitive through UCase.
            For i As Integer = lstView.Items.Count - 1 To 0 Step -1
                If (UCase(lstView.Items(i).SubItems(CmbColumns.SelectedIndex).Text) <> UCase(txtSrch.Text)) Then lstView.Items.RemoveAt(i)
            Next
            ' Overwrites the count that PopulateControls wrote, because rows may have been
            ' removed.
            lblReturn.Text = lstView.Items.Count & " Record(s) Returned"
        End If
    End Function

    ''' <summary>
    ''' Only resets the match option and focus; the list is not reloaded.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        OptStartsWith.Checked = True                    'Option Button
        txtSrch.Focus()
    End Sub

    Private Sub btnDock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDock.Click
        ' The button's own text holds the toggle state. Any text other than "Full Screen",
        ' including "Close Screen " with its trailing space, takes the restore branch.
        If btnDock.Text = "Full Screen" Then
            WindowState = FormWindowState.Maximized
            HeaderPnl.Dock = DockStyle.Top
            lstView.Dock = DockStyle.Fill
            btnDock.Text = "Close Screen "
            btnDock.Font = New Font("Comic Sans MS", 8, FontStyle.Regular)
            btnDock.ForeColor = Color.DarkBlue
            btnDock.FlatStyle = FlatStyle.Flat
            ' The count label is hidden in full-screen mode and brought back to the front on
            ' restore, since the docked list would otherwise cover it.
            lblReturn.Visible = False
        Else
            WindowState = FormWindowState.Normal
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
        txtSrch.Focus()                                 'Textbox Control
    End Sub

    ''' <summary>
    ''' Leaves Val unchanged when nothing is selected. With multiple selections, only the first
    ''' selected row is used.
    ''' </summary>
    Public Sub SelectedValues()
        If lstView.SelectedItems.Count > 0 Then
            Val = lstView.SelectedItems(0).SubItems(1).Text
        End If
    End Sub
    Private Sub frmHelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        EscapeFunction(sender, e)                      'Function Call
    End Sub
    ''' <summary>
    ''' Closes without setting DialogResult. A form shown with ShowDialog then returns Cancel, even
    ''' though Val may have been updated.
    ''' </summary>
    Public Sub EscapeFunction(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Escape) Then             'Escape Key
            SelectedValues()
            Me.Close()
        End If
    End Sub

    Private Sub lstView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstView.DoubleClick
        If (lstView.SelectedItems.Count = 0) Then        'Listview Count
            MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
            txtSrch.Focus()                              'Focus
        Else
            SelectedValues()
            DialogResult = DialogResult.OK               'Dialog Result
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Enter accepts the selection, and Down jumps to the first match and moves focus into the
    ''' list. Escape is also checked separately, so it closes the form from the text box.
    ''' </summary>
    Private Sub txtSrch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSrch.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            If (lstView.SelectedItems.Count = 0) Then        'Listview Count
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
                txtSrch.Focus()                              'Focus
            Else
                SelectedValues()
                DialogResult = DialogResult.OK               'Dialog Result
                Me.Close()
            End If
        ElseIf (e.KeyCode = Keys.Down) Then
            SelectVal()
            lstView.Focus()
        End If
        If (e.KeyCode = Keys.Escape) Then             'Escape Key
            EscapeFunction(sender, e)                     'Escape Function
        End If
    End Sub

    ''' <summary>
    ''' Highlights as the user types without querying Outlook again. Focus briefly moves to the list
    ''' so the selection is painted. The caret is then put at the end and focus returned so typing
    ''' can go on.
    ''' </summary>
    Private Sub txtSrch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSrch.TextChanged
        SelectVal()
        lstView.Focus()
        lstView.Refresh()
        txtSrch.Select(Len(txtSrch.Text), 0)
        txtSrch.Focus()
    End Sub

    ''' <summary>
    ''' Uses the CmbColumns index directly as the sub-item index, with the same matching rule as the
    ''' checked option. It stops at the first hit, so rows after the match keep their earlier
    ''' selection state.
    ''' </summary>
    Public Sub SelectVal()

        CmbColChk.SelectedItem = CmbColumns.SelectedIndex
        Dim x As Integer = CmbColumns.SelectedIndex
        Dim r, p, o As Integer
        Dim lv As ListViewItem
        If (OptStartsWith.Checked = True) Then
            For r = 0 To lstView.Items.Count - 1                    'Loop for lSTVIEW Items
                ' Starts-with compares the first Len(txtSrch.Text) characters in upper case. For
                ' example, "sm" matches "Smith" because Left("SMITH", 2) = "SM".
                If (Microsoft.VisualBasic.Left(UCase(lstView.Columns(x).ListView.Items(r).SubItems(x).Text), Len(txtSrch.Text)) = UCase(txtSrch.Text)) Then 'if
                    lv = lstView.Items(r)
                    lv.Focused = True
                    lv.Selected = True
                    lstView.Items(r).EnsureVisible()
                    Exit For
                Else
                    lstView.Items(r).Selected = False
                End If
            Next
        ElseIf (OptExactWith.Checked = True) Then
            For p = 0 To lstView.Items.Count - 1                    'Loop for lSTVIEW Items
                If (UCase(lstView.Columns(x).ListView.Items(p).SubItems(x).Text) = UCase(txtSrch.Text)) Then 'if
                    lv = lstView.Items(p)
                    lv.Focused = True
                    lv.Selected = True
                    lstView.Items(p).EnsureVisible()
                    Exit For
                Else
                    lstView.Items(p).Selected = False
                End If
            Next
        ElseIf (OptContaining.Checked = True) Then
            For o = 0 To lstView.Items.Count - 1                    'Loop for lSTVIEW Items
                ' InStr returns 0 only when the text is absent, so any position of 1 or more
                ' counts as a match.
                If (InStr(UCase(lstView.Columns(x).ListView.Items(o).SubItems(x).Text), UCase(txtSrch.Text)) <> 0) Then 'if
                    lv = lstView.Items(o)
                    lv.Focused = True
                    lv.Selected = True
                    lstView.Items(o).EnsureVisible()
                    Exit For
                Else
                    lstView.Items(o).Selected = False
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Re-runs the highlight when the user commits a different column, without reloading the list.
    ''' </summary>
    Private Sub CmbColumns_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbColumns.SelectionChangeCommitted
        CmbColChk.SelectedItem = CmbColumns.SelectedItem
        SelectVal()
    End Sub
    ''' <summary>
    ''' Mirrors txtSrch_KeyDown, so Enter and Escape behave the same whether focus is in the list or
    ''' in the search box.
    ''' </summary>
    Private Sub lstView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstView.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            If (lstView.SelectedItems.Count = 0) Then        'Listview Count
                MsgBox("Please Select A Item Form The List...", MsgBoxStyle.Critical, Me.Text)
                txtSrch.Focus()                              'Focus
            Else
                SelectedValues()
                DialogResult = DialogResult.OK               'Dialog Result
                Me.Close()
            End If
        End If
        If (e.KeyCode = Keys.Escape) Then     'Escape Key
            EscapeFunction(sender, e)                         'Function Call
        End If
    End Sub

    Private Sub HeaderPnl_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles HeaderPnl.Paint

    End Sub

    Private Sub lstView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstView.SelectedIndexChanged

    End Sub

    Private Sub CmbColumns_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbColumns.SelectedIndexChanged

    End Sub
End Class
