' Lets the user tick rows in one of two spread grids and hands the ticked rows back through the
' public DTPrc table: processes with a stylish choice and a FromTorsatra flag, or document
' attachments. On Load, a non-empty incoming DTPrc is written into the grid that FormType selects,
' using one of the Retrieve methods. Button1 or BtnGo runs SaveProcessAttach, which builds a fresh
' table of only the ticked rows into DTPrc, then closes the form. Process and stylish cells get
' their text, plus an id in CellTag, from lookup dialogs opened with Enter or F2, and the id
' resets when the cell is emptied. Attachment rows upload or download a file through a browser
' form whose address is built from the row's name and type.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

''' <summary>
''' The form is opened with a table and a type code: "P" for processes, "PC" for processes without
''' the FromTorsatra column, and "A" for attachments. DTPrc carries rows in and the ticked rows back
''' out.
''' </summary>
Public Class frmBuyerOrderNew
    ''' <summary>
    ''' Holds the table passed in for display and, after a save, the new table of ticked rows.
    ''' Closing through btnExit leaves the passed-in table here.
    ''' </summary>
    Public DTPrc As DataTable

    ''' <summary>
    ''' Chooses which Retrieve method Load calls and which table SaveProcessAttach builds. Load
    ''' treats any code other than "P" or "PC" as attachments, but the save leaves DTPrc untouched
    ''' for codes other than "P", "PC" and "A".
    ''' </summary>
    Public FormType As String
    ''' <summary>
    ''' Column positions in the process grid: tick box, process, stylish and the FromTorsatra flag.
    ''' </summary>
    Private Const COLSEL As Integer = 1
    Private Const COLPROCESS As Integer = 2
    Private Const COLSTYLISH As Integer = 3
    Private Const COLFROMPADMA As Integer = 4
    ''' <summary>
    ''' Copied into each saved row's OPType column and, upper-cased, into the upload address.
    ''' </summary>
    Private OpType As String = "New"
    ''' <summary>
    ''' Column positions in the attachment grid: tick box, name, type, default flag, then the attach
    ''' and view button columns that ButtonClicked handles as 5 and 6.
    ''' </summary>
    Private Const COLASEL As Integer = 1
    Private Const COLDOCNAME As Integer = 2
    Private Const COLDOCTYPE As Integer = 3
    Private Const COLDEFAULT As Integer = 4
    Private Const COLATTACH As Integer = 5
    Private Const COLVIEW As Integer = 6

    ''' <summary>
    ''' Stores the table and type code before Load runs, so Load can fill the grid from them.
    ''' </summary>
    Public Sub New(ByVal DT As DataTable, ByVal Str As String)

        ' This call is required by the Windows Form Designer.

        InitializeComponent()
        DTPrc = DT
        FormType = Str
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Walks grid rows 1 to MaxRows and copies only rows whose tick cell gives Val 1 into a new
    ''' table, which replaces DTPrc rather than filling the caller's table. Slno counts ticked rows
    ''' only: ticking grid rows 2 and 5 gives Slno 1 and 2. Ipono is always 0. With no ticks, DTPrc
    ''' becomes an empty table that still has all of its columns.
    ''' </summary>
    Public Function SaveProcessAttach() As Object
        Dim OrdCnt As Long = 0
        Dim xmlDoc As New Xml.XmlDocument()
        Dim WovenProxy As New WovenServ.WovenService
        Dim Cnt, I As Integer
        Dim TotCnts As Long
        Dim FCode, FName, DocName, DocType, DefaultFile, FType As String
        Dim NewRow As DataRow

        Me.Cursor = Cursors.WaitCursor


        ' Both process codes build the same columns, so callers get one table shape. Ids come from
        ' the cell tags and names come from the cell text.
        If (FormType = "P" Or FormType = "PC") Then

            DTPrc = New Data.DataTable("tblOrderProcMst")
            With DTPrc
                .Columns.Add("Ipono", Type.GetType("System.Int32"))
                .Columns.Add("ProdProcessId", Type.GetType("System.String"))
                .Columns.Add("ProdName", Type.GetType("System.String"))
                .Columns.Add("StylishId", Type.GetType("System.Double"))
                .Columns.Add("StylishDesc", Type.GetType("System.String"))
                .Columns.Add("FromTorsatra", Type.GetType("System.String"))
                .Columns.Add("Slno", Type.GetType("System.Int32"))
                .Columns.Add("OPType", Type.GetType("System.String"))
            End With
            Cnt = 0
            For I = 1 To grdDetailsProcess.MaxRows

                grdDetailsProcess.Row = I
                grdDetailsProcess.Col = 1
                If Val(grdDetailsProcess.Text) = 1 Then
                    NewRow = DTPrc.NewRow
                    With grdDetailsProcess
                        NewRow.Item("Ipono") = 0
                        Cnt = Cnt + 1
                        NewRow.Item("Slno") = Cnt
                        .Col = 2
                        ' ProdProcessId is a string column, so the numeric tag is stored as text;
                        ' a tag of 12 becomes "12".
                        NewRow.Item("ProdProcessId") = Val(.CellTag)
                        NewRow.Item("ProdName") = Trim(.Text)
                        .Col = 3
                        ' An empty or cleared stylish cell has tag 0, so StylishId is saved as 0.
                        NewRow.Item("StylishId") = Val(.CellTag)
                        NewRow.Item("StylishDesc") = Trim(.Text)
                        ' "PC" never reads column 4, so FromTorsatra is always "N" for it.
                        If FormType <> "PC" Then
                            .Col = 4
                            If Val(.Text) = 1 Then
                                NewRow.Item("FromTorsatra") = "Y"
                            Else
                                NewRow.Item("FromTorsatra") = "N"
                            End If
                        Else
                            NewRow.Item("FromTorsatra") = "N"
                        End If
                        NewRow.Item("OpType") = Trim(OpType)
                    End With
                    DTPrc.Rows.Add(NewRow)
                End If
            Next I
            ' AcceptChanges marks every added row Unchanged, so anything that checks RowState sees
            ' no Added rows.
            DTPrc.AcceptChanges()
        ElseIf FormType = "A" Then

            DTPrc = New Data.DataTable("tblOrderDocAttachDtl")

            With DTPrc
                .Columns.Add("Ipono", Type.GetType("System.Int32"))
                .Columns.Add("DocName", Type.GetType("System.String"))
                .Columns.Add("DocType", Type.GetType("System.String"))
                .Columns.Add("DefaultFile", Type.GetType("System.String"))
                .Columns.Add("FileUploadDt", Type.GetType("System.String"))
                .Columns.Add("FileUploadby", Type.GetType("System.Int32"))
                .Columns.Add("FileModifydDt", Type.GetType("System.String"))
                .Columns.Add("FileModifyby", Type.GetType("System.Int32"))
                .Columns.Add("Slno", Type.GetType("System.Int32"))
                .Columns.Add("OPType", Type.GetType("System.String"))
            End With
            Cnt = 0
            For I = 1 To grdDetailsAttachMent.MaxRows

                grdDetailsAttachMent.Row = I
                grdDetailsAttachMent.Col = 1
                If Val(grdDetailsAttachMent.Text) = 1 Then
                    NewRow = DTPrc.NewRow
                    With grdDetailsAttachMent
                        NewRow.Item("Ipono") = 0
                        Cnt = Cnt + 1
                        NewRow.Item("Slno") = Cnt
                        .Col = 2
                        NewRow.Item("DocName") = Trim(.Text)
                        .Col = 3
                        NewRow.Item("DocType") = Trim(.Text)
                        .Col = 4
                        NewRow.Item("DefaultFile") = Trim(.Text)
                        ' Both dates are the fixed text "19000101", and both user columns take
                        ' Val(gblUserId), so the same user is recorded as uploader and modifier.
                        NewRow.Item("FileUploadDt") = "19000101"
                        NewRow.Item("FileUploadby") = Val(gblUserId)
                        NewRow.Item("FileModifydDt") = "19000101"
                        NewRow.Item("FileModifyby") = Val(gblUserId)
                        NewRow.Item("OpType") = Trim(OpType)
                    End With
                    DTPrc.Rows.Add(NewRow)
                End If
            Next I
            DTPrc.AcceptChanges()

        End If

    End Function
    ''' <summary>
    ''' Enter or F2 opens a lookup only while the cell's tag is 0. A cell that already holds a
    ''' picked id ignores the keys until KeyUp resets its tag, which happens once the text is
    ''' cleared.
    ''' </summary>
    Private Sub grdDetailsProcess_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles grdDetailsProcess.KeyDownEvent
        Dim intRow, intCol As Integer
        With grdDetailsProcess
            If e.keyCode = Keys.Enter Or e.keyCode = Keys.F2 Then
                Select Case .ActiveCol
                    Case 2 'Process
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        If Val(.CellTag) = 0 Then
                            Call ProcessHelp(Trim(.Text), .ActiveRow, .ActiveCol)
                        Else
                            Exit Sub
                        End If
                    Case 3 'Stylish
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        If Val(.CellTag) = 0 Then
                            Call StylishHelp(Trim(.Text), .ActiveRow, .ActiveCol)
                        Else
                            Exit Sub
                        End If
                End Select
            End If
        End With
    End Sub
    ''' <summary>
    ''' Clearing a process or stylish cell resets its CellTag to 0. This lets KeyDown open the
    ''' lookup again, and a save then stores id 0 for that cell.
    ''' </summary>
    Private Sub grdDetailsProcess_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyUpEvent) Handles grdDetailsProcess.KeyUpEvent

        With grdDetailsProcess
            Select Case .ActiveCol
                Case 2 'Process
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then .CellTag = 0
                Case 3 'Others
                    .Row = .ActiveRow
                    .Col = COLSTYLISH
                    If Trim(.Text) = "" Then .CellTag = 0
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Sends the typed text to the stylish lookup. The chosen description and id are written into
    ''' the given cell only when the lookup returns Ret True; otherwise the typed text stays with
    ''' tag 0. Errors appear in a message box instead of propagating.
    ''' </summary>
    Private Sub StylishHelp(ByVal strDefltxt As String, ByVal ActRow As Integer, ByVal ActCol As Integer)
        Dim x As New clsGblSearch
        Dim StylishMaster As New clsGblSearch.StylishType
        Try
            StylishMaster = x.StylishMaster(Trim(strDefltxt))
            With grdDetailsProcess
                If StylishMaster.Ret = True Then
                    .Row = ActRow
                    .Col = ActCol
                    .Text = Trim(StylishMaster.StylishDesc)
                    .CellTag = Val(StylishMaster.StylishId)
                End If
            End With
            StylishMaster = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub
    Private Sub ProcessHelp(ByVal strDefltxt As String, ByVal ActRow As Integer, ByVal ActCol As Integer)

        Dim strFilter2 As String
        Dim x As New clsGblSearch

        Dim ProdProcessData As New clsGblSearch.ProdProcessType
        Try
            ' The extra condition handed to the process lookup, which restricts it to entries with
            ' ProdPurchase='Y'.
            strFilter2 = " And ProdPurchase='Y'"
            ProdProcessData = x.ProdProcessHelp(Trim(strDefltxt), "", strFilter2, "")

            ' As with stylish, a lookup that does not return Ret True leaves the cell's text and
            ' tag unchanged.
            If ProdProcessData.Ret = True Then
                With grdDetailsProcess
                    .Row = ActRow
                    .Col = ActCol
                    .Text = Trim(ProdProcessData.ProdName)
                    .CellTag = Val(ProdProcessData.ProdProcessId)
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Column 5 opens an upload page for the row and column 6 opens a download page. Both read the
    ''' name from column 2 and turn the type combo's index in column 3 into a file extension.
    ''' </summary>
    Private Sub grdDetailsAttachMent_ButtonClicked(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles grdDetailsAttachMent.ButtonClicked
        Dim LitOpType, DocName, DocType, StrFlName, NStrFlName As String
        Dim intDocType As Integer

        With grdDetailsAttachMent
            If e.col = 5 Then
                LitOpType = "C"

                DocName = ""
                intDocType = 0
                StrFlName = ""
                NStrFlName = ""
                OpType = OpType
                .Row = e.row
                .Col = 2
                DocName = Trim(.Text)
                .Row = e.row
                .Col = 3
                ' A negative selection index means no type is chosen, so the handler stops with
                ' focus on the type cell. Indexes 0 to 8 map to extensions in the order below, so
                ' index 4 gives ".pdf". An index above 8 leaves the extension empty.
                intDocType = Val(.TypeComboBoxCurSel)
                If intDocType < 0 Then
                    MsgBox("Please Select Document Type")
                    .Row = e.row
                    .Col = 3
                    .Focus()
                    Exit Sub
                End If

                'Grid gets validated bfr this proc gets called...
                'Checking for valid doc name not reqd here...
                Select Case intDocType
                    Case 0
                        StrFlName = ".zip"
                    Case 1
                        StrFlName = ".rtf"
                    Case 2
                        StrFlName = ".txt"
                    Case 3
                        StrFlName = ".doc"
                    Case 4
                        StrFlName = ".pdf"
                    Case 5
                        StrFlName = ".xls"
                    Case 6
                        StrFlName = ".gif"
                    Case 7
                        StrFlName = ".jpg"
                    Case 8
                        StrFlName = ".png"
                End Select
                If DocName <> "" Then
                    Dim FrmOrdDocUpload As New frmFileAttachment
                    ' The name is escaped so spaces or ampersands cannot break the query string;
                    ' "Size Chart" is sent as "Size%20Chart". FCODE is always "C". ShowDialog
                    ' blocks until the upload form closes, and the form is disposed afterwards.
                    NStrFlName = My.Settings.FILE_UPLOAD_URL & "?FCODE=" & LitOpType & "&FNAME=" & Uri.EscapeDataString(DocName) & "&FTYPE=" & StrFlName & "&OPTYPE=" & OpType.ToUpper
                    FrmOrdDocUpload.WebBrowser1.Navigate(NStrFlName)
                    FrmOrdDocUpload.ShowDialog()
                    FrmOrdDocUpload.Dispose()
                Else
                    MsgBox("Please Enter Document Name")
                    .Row = e.row
                    .Col = 2
                    .Focus()
                End If

            ElseIf e.col = 6 Then

                LitOpType = "C"

                DocName = ""
                intDocType = 0
                StrFlName = ""
                NStrFlName = ""
                OpType = OpType
                .Row = e.row
                .Col = 2
                DocName = Trim(.Text)
                .Row = e.row
                .Col = 3
                intDocType = Val(.TypeComboBoxCurSel)
                If intDocType < 0 Then
                    MsgBox("Please Select Document Type")
                    .Row = e.row
                    .Col = 3
                    .Focus()
                    Exit Sub
                End If

                'Grid gets validated bfr this proc gets called...
                'Checking for valid doc name not reqd here...
                Select Case intDocType
                    Case 0
                        StrFlName = ".zip"
                    Case 1
                        StrFlName = ".rtf"
                    Case 2
                        StrFlName = ".txt"
                    Case 3
                        StrFlName = ".doc"
                    Case 4
                        StrFlName = ".pdf"
                    Case 5
                        StrFlName = ".xls"
                    Case 6
                        StrFlName = ".gif"
                    Case 7
                        StrFlName = ".jpg"
                    Case 8
                        StrFlName = ".png"
                End Select
                If DocName <> "" Then
                    ' The download address carries the same FCODE, escaped name and extension as
                    ' the upload, but not the form's OpType.
                    NStrFlName = My.Settings.FILE_DOWNLOAD_URL & "?FCODE=" & LitOpType & "&FNAME=" & Uri.EscapeDataString(DocName) & "&FTYPE=" & StrFlName & "&OPTYPE='" & "" & "'"
                    Dim frmFileDownLoad As New frmDownload
                    frmFileDownLoad.WebBrowser1.Navigate(NStrFlName)
                Else
                    MsgBox("Invalid Document Name")
                    .Row = e.row
                    .Col = 2
                    .Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Closes without saving, so DTPrc still holds the table passed in.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads Rows(0), so the table must hold at least one row, which Load checks first. Nothing is
    ''' shown unless the first row has a ProdProcessId above 0 or a process name. Table row i goes
    ''' to grid row i+1 and is ticked.
    ''' </summary>
    Public Sub RetrieveProcess(ByVal DTRetrieve As DataTable)
        Dim i As Integer
        Try
            With grdDetailsProcess
                .Enabled = True
                ' Trimmed values go into the cells. A DBNull in a later row raises an error, which
                ' the Catch reports, leaving the rows already written in the grid.
                If Val(DTRetrieve.Rows(0).Item("ProdProcessId")) > 0 OrElse Trim(DTRetrieve.Rows(0).Item("ProdName").ToString) <> "" Then
                    For i = 0 To DTRetrieve.Rows.Count - 1
                        .Row = i + 1
                        .Col = 1
                        .Value = 1
                        .Col = 2
                        .CellTag = Val(DTRetrieve.Rows(i).Item("ProdProcessId"))
                        .Text = Trim(DTRetrieve.Rows(i).Item("ProdName"))
                        .Col = 3
                        ' StylishId goes into CellTag as trimmed text, and the save reads it back
                        ' with Val, so "7" round-trips as 7.
                        .CellTag = Trim(DTRetrieve.Rows(i).Item("StylishId"))
                        .Text = Trim(DTRetrieve.Rows(i).Item("StylishDesc"))
                        .Col = 4
                        ' Only "Y" ticks the FromTorsatra box (text 1); any other value leaves it
                        ' unticked.
                        If Trim(DTRetrieve.Rows(i).Item("FromTorsatra")) = "Y" Then
                            .Text = 1
                        Else
                            .Text = 0
                        End If
                    Next
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Matches RetrieveProcess but never touches column 4, in line with the "PC" save, which always
    ''' writes "N" for that flag. It also reads Rows(0), so it needs a table with at least one row.
    ''' </summary>
    Public Sub RetrieveProcessCosting(ByVal DTRetrieve As DataTable)
        Dim i As Integer
        Try
            With grdDetailsProcess
                .Enabled = True
                If Val(DTRetrieve.Rows(0).Item("ProdProcessId")) > 0 OrElse Trim(DTRetrieve.Rows(0).Item("ProdName").ToString) <> "" Then
                    For i = 0 To DTRetrieve.Rows.Count - 1
                        .Row = i + 1
                        .Col = 1
                        .Value = 1
                        .Col = 2
                        .CellTag = Val(DTRetrieve.Rows(i).Item("ProdProcessId"))
                        .Text = Trim(DTRetrieve.Rows(i).Item("ProdName"))
                        .Col = 3
                        .CellTag = Trim(DTRetrieve.Rows(i).Item("StylishId"))
                        .Text = Trim(DTRetrieve.Rows(i).Item("StylishDesc"))

                    Next
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the attachment grid from every row and ticks each one, with no first-row check.
    ''' DocType text goes straight into column 3, and a later save reads it back as that cell's
    ''' text.
    ''' </summary>
    Public Sub RetrieveAttach(ByVal DTRetrieve As DataTable)
        Dim i As Integer
        Try
            With grdDetailsAttachMent
                .Enabled = True
                For i = 0 To DTRetrieve.Rows.Count - 1
                    .Row = i + 1
                    .Col = 1
                    .Value = 1
                    .Col = 2
                    .Text = Trim(DTRetrieve.Rows(i).Item("DocName"))
                    .Col = 3
                    .Text = Trim(DTRetrieve.Rows(i).Item("DocType"))
                    .Col = 4
                    ' After a save and reload, DefaultFile holds the grid text "Yes" or "No"
                    ' rather than "Y". Both "Y" and "Yes" show as "Yes".
                    If DTRetrieve.Rows(i).Item("DefaultFile").ToString = "Y" OrElse DTRetrieve.Rows(i).Item("DefaultFile").ToString = "Yes" Then
                        .Text = "Yes"
                    Else
                        .Text = "No"
                    End If

                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Fills a grid only when a non-null table with rows was passed in. This guard is what lets
    ''' RetrieveProcess and RetrieveProcessCosting read Rows(0) safely from an empty-table
    ''' standpoint. Any code other than "P" or "PC" goes to the attachment grid.
    ''' </summary>
    Private Sub frmBuyerOrderNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DTPrc Is Nothing Then
            If DTPrc.Rows.Count > 0 Then
                If FormType = "P" Then
                    RetrieveProcess(DTPrc)
                ElseIf FormType = "PC" Then
                    RetrieveProcessCosting(DTPrc)
                Else
                    RetrieveAttach(DTPrc)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both Button1 and BtnGo save the ticked rows into DTPrc, then close, so the caller reads the
    ''' result after the form returns.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveProcessAttach()
        Me.Close()
    End Sub

    Private Sub BtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGo.Click
        SaveProcessAttach()
        Me.Close()
    End Sub
End Class
