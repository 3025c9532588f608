''' <summary>
''' Maintains the list of production processes in a spreadsheet grid, where each row carries a
''' process's name, type, purchase flag, lead days, dependent process and Y/N flags. Load and the
''' Mode button call init and then LoadProcess: init empties the grid, and LoadProcess fills it from
''' the WovenService and then locks rows whose status is "Y" through LockGrid. Save runs
''' valid_Tosave and then SaveData. SaveData first deletes unchecked processes, unless costing uses
''' them, and then sends every checked or closed row back as one XML dataset. After a successful
''' save the form reloads itself in the same init-then-LoadProcess order. Rows can be reordered with
''' the Up/Down columns, and that order is saved as Slno.
''' </summary>
Public Class frmProdPurchase
    ''' <summary>
    ''' Passed to the history record as the transaction type; init resets it to an empty string
    ''' before every reload.
    ''' </summary>
    Dim OpType As String
    Dim downval As Integer
    ' Variables To Copy & Paste the Details inside Grid
    Dim Down_Select As Integer
    ''' <summary>
    ''' Down_ fields hold the row being moved and Down1_ fields hold its neighbour while DownButton
    ''' or UpButton swaps the two rows. They are class fields, so both swaps share and overwrite
    ''' them.
    ''' </summary>
    Dim Down_pid As Integer
    Dim Down_DeptProcessid As Integer
    Dim Down_defaul As Integer
    Dim Down_pname As String
    Dim Down_Type As String
    Dim Down_leaddays As String
    Dim Down_DeptProcess As String
    Dim Down_prodpurchase As String
    Dim Down_prodpurchaseid As String

    ''' <summary>
    ''' Neighbour-row buffer for the swap; it is filled before either row is written back, so
    ''' neither row's values are lost during the exchange.
    ''' </summary>
    Dim Down1_Select As Integer
    Dim Down1_pid As Integer
    Dim Down1_DeptProcessid As Integer
    Dim Down1_defaul As Integer
    Dim Down1_pname As String
    Dim Down1_Type As String
    Dim Down1_leaddays As String
    Dim Down1_DeptProcess As String
    Dim Down1_prodpurchase As String
    Dim Down1_prodpurchaseid As String

    Dim curr As Integer
    Dim curc As Integer

#Region " Structure For ProdProcess "
    ' Structure Without Button 
    Public Structure Proc
        ''' <summary>
        ''' Copy of the status tag from the COLPRODCODE cell; PutValue checks it for "Y" to decide
        ''' whether the moved row's cells become locked static text.
        ''' </summary>
        Dim CellTag As String
        ''' <summary>
        ''' Raw text of the select cell: "1" or "0" for a check box, or "Closed" after LockGrid has
        ''' turned the cell into text; PutValue rebuilds the cell type from this value.
        ''' </summary>
        Dim Sel As String
        Dim ProdName As String
        ''' <summary>
        ''' Combo box index, not the stored letter; SaveData converts 0..6 back to N, C, S, Z, P, I,
        ''' X.
        ''' </summary>
        Dim Type As Integer
        Dim Purchase As String
        Dim LeadDays As Integer
        Dim Dependent_Process As String
        Dim Deflt As Integer
        Dim DeptProcessId As Integer
        Dim Status As String
        Dim ProdProcessId As Integer
        Dim ProdCode As String
        Dim PaidBy As Integer
        Dim Active As Integer
    End Structure
#End Region
    ' Cell constant declaration
    Const COLSELECT = 1
    ''' <summary>
    ''' Grid column numbers, counted from 1 after the row-header column 0. Several methods use the
    ''' literal numbers 1, 2, 3, 5, 7, 8, 9 and 10 for these same columns, so any reorder of the
    ''' grid must update both.
    ''' </summary>
    Const COLPROCESS = 2
    Const COLTYPE = 3
    Const COLPRODPROCESS = 4
    ''' <summary>
    ''' The cell in this column holds the product code as text and the process status ("Y" means
    ''' closed) as its CellTag; LockGrid, GetProdProcessId and valid_Tosave all read that tag.
    ''' </summary>
    Const COLPRODCODE = 5
    Const COLDAYS = 6
    Const ColDependent = 7
    Const ColDefaul = 8
    ''' <summary>
    ''' Clicking a cell in ColDown or ColUp swaps the row with the one below or above it.
    ''' </summary>
    Const ColDown = 9
    Const ColUp = 10
    Const ColPaidByTorsatra = 11
    Const ColActive = 12

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Form Load"
    Private Sub frmProdPurchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' init must run first because it clears the grid to 13 blank rows; LoadProcess then
        ' resizes the grid to the number of records.
        init()
        LoadProcess()

    End Sub
#End Region
#Region "Other functions"

    ''' <summary>
    ''' Fetches all processes in one service call and writes one grid row per record. Each row
    ''' starts with its select box checked, so a save keeps every row the user leaves checked and
    ''' deletes the ones unchecked.
    ''' </summary>
    Private Sub LoadProcess()
        'Loads the production processes into the grid
        Dim xmlDocument As New System.Xml.XmlDocument
        Dim WSWoven As New WovenServ.WovenService
        Dim strRecord, StrRep, strQry As String
        Dim strAry As Object
        Dim strRecordAry As Object
        Dim I As Long
        Dim PaySchDS As New DataSet
        Dim strFileName As String
        Dim ssql As String

        Try

            ' Any failure while calling the service or parsing its XML shows the message and
            ' leaves the grid as init left it, with 13 blank rows.
            strRecord = WSWoven.ProdProcessRet.OuterXml
            Dim xmlDoc As New System.Xml.XmlDocument
            xmlDoc.LoadXml(strRecord)
            PaySchDS = cnvtToDs(xmlDoc)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Try

            ' A response with no tables leaves the grid untouched, so the blank rows from Clear
            ' stay in place.
            If PaySchDS.Tables.Count <> 0 Then

                ' Sizing the grid to the record count means grid row I + 1 holds dataset row I;
                ' for example, 5 records fill rows 1 to 5.
                grdDetails.MaxRows = PaySchDS.Tables(0).Rows.Count

                Dim DR As DataRow

                For I = 0 To PaySchDS.Tables(0).Rows.Count - 1

                    grdDetails.Row = I + 1
                    grdDetails.Col = COLPROCESS
                    DR = PaySchDS.Tables(0).Rows(I)

                    grdDetails.Row = I + 1
                    grdDetails.Col = COLSELECT
                    ' Every loaded process starts checked; unchecking a row is how the user marks
                    ' it for deletion in SaveData.
                    grdDetails.Text = Val(1)

                    grdDetails.Row = I + 1
                    grdDetails.Col = COLPROCESS
                    grdDetails.Text = Trim(DR("ProdName"))
                    ' The process id is kept in the name cell's CellTag; SaveData,
                    ' GetProdProcessId and GetValue read it from there.
                    grdDetails.CellTag = Val(DR("ProdProcessID"))

                    grdDetails.Row = I + 1
                    grdDetails.Col = COLPRODPROCESS
                    If Trim(DR("ProdPurchase")) = "Y" Then
                        grdDetails.Text = 1
                    Else
                        grdDetails.Text = 0
                    End If

                    grdDetails.Row = I + 1
                    grdDetails.Col = COLPRODCODE
                    grdDetails.Text = Trim(DR("ProdCode"))
                    ' The status goes into the hidden code cell's tag; LockGrid locks the row when
                    ' it is "Y".
                    grdDetails.CellTag = Trim(DR("Status"))
                    grdDetails.Row = I + 1

                    ' Maps the stored type letter to a combo index in the order N, C, S, Z, P, I,
                    ' X (0 to 6); an unknown letter falls back to 0, so it is saved back as "N".
                    ' For example, "Z" gives index 3, which SaveData turns back into "Z".
                    grdDetails.Col = COLTYPE
                    If Trim(DR("Type")) = "N" Then
                        grdDetails.TypeComboBoxCurSel = 0
                    ElseIf Trim(DR("Type")) = "C" Then
                        grdDetails.TypeComboBoxCurSel = 1
                    ElseIf Trim(DR("Type")) = "S" Then
                        grdDetails.TypeComboBoxCurSel = 2
                    ElseIf Trim(DR("Type")) = "Z" Then
                        grdDetails.TypeComboBoxCurSel = 3
                    ElseIf Trim(DR("Type")) = "P" Then
                        grdDetails.TypeComboBoxCurSel = 4
                    ElseIf Trim(DR("Type")) = "I" Then
                        grdDetails.TypeComboBoxCurSel = 5
                    ElseIf Trim(DR("Type")) = "X" Then
                        grdDetails.TypeComboBoxCurSel = 6
                    Else
                        grdDetails.TypeComboBoxCurSel = 0
                    End If

                    grdDetails.Row = I + 1
                    grdDetails.Col = COLDAYS
                    grdDetails.Text = Trim(DR("LeadDays"))

                    grdDetails.Row = I + 1
                    grdDetails.Col = ColDependent
                    grdDetails.Text = Trim(DR("depdprocname"))
                    ' The dependent process id is kept in the dependent cell's tag; 0 or empty
                    ' means there is no dependency.
                    grdDetails.CellTag = Trim(DR("depdprocessid"))

                    grdDetails.Row = I + 1
                    grdDetails.Col = ColDefaul
                    If Trim(DR("Defal")) = "Y" Then
                        grdDetails.Value = 1
                    Else
                        grdDetails.Value = 0
                    End If

                    grdDetails.Row = I + 1
                    grdDetails.Col = ColPaidByTorsatra
                    If Trim(DR("PaidByTorsatra")) = "Y" Then
                        grdDetails.Value = 1
                    Else
                        grdDetails.Value = 0
                    End If

                    grdDetails.Row = I + 1
                    grdDetails.Col = ColActive
                    If Trim(DR("Active")) = "Y" Then
                        grdDetails.Value = 1
                    Else
                        grdDetails.Value = 0
                    End If

                    DR = Nothing
                Next

            End If

            ' LockGrid runs after both a full load and a partial load that failed, so any rows
            ' already written still get locked if they are closed.
            LockGrid()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            LockGrid()
        End Try

    End Sub

    ''' <summary>
    ''' Resets the type combo of every row to the first entry (index 0, "N" when saved); column 3 is
    ''' COLTYPE.
    ''' </summary>
    Private Sub TypeDefaultIndex()
        'DESC: ASSIGN GRID TYPE DEFAULT INDEX AS ZERO 
        Dim Lngrowcount As Integer
        grdDetails.Col = 3
        For Lngrowcount = 1 To grdDetails.MaxRows
            grdDetails.Row = Lngrowcount
            grdDetails.TypeComboBoxCurSel = 0
        Next
    End Sub

    ''' <summary>
    ''' For every row whose hidden status tag is "Y", this turns the select cell into blue text
    ''' "Closed" and makes the name, code and purchase cells static text. The purchase cell's 0/1
    ''' value is rewritten as "No"/"Yes" text, which is why SaveData and valid_Tosave also accept
    ''' "Closed" and "yes" text.
    ''' </summary>
    Private Sub LockGrid()

        'Issues : if CellTag = "Y" , then lock the row and display text as Closed.
        'info:
        '   - if process already closed.

        Dim i As Integer
        For i = 1 To grdDetails.MaxRows
            grdDetails.Row = i
            ' Column 5 is positioned first so that the CellTag test reads the status tag stored by
            ' LoadProcess.
            grdDetails.Col = 5
            With grdDetails
                If Trim(grdDetails.CellTag) = "Y" Then
                    .Col = 1
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Text = "Closed"
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                    .ForeColor = System.Drawing.Color.Blue
                    .Col = 2
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 5
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 4
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    ' The check box value is read before the text is overwritten; afterwards the
                    ' cell holds only the words "Yes" or "No".
                    If Val(.Value) = 0 Then
                        .Text = "No"
                    Else
                        .Text = "Yes"
                    End If
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                    .ForeColor = System.Drawing.Color.Blue
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Resets the form to its start-up state: clears the operation type and the track-changes note,
    ''' sets up the toolbar, empties the grid and bolds the header. Every reload path calls it
    ''' before LoadProcess.
    ''' </summary>
    Private Sub init()

        OpType = ""
        LabelTrackChanges.Tag = ""


        ToolbarWhenAdd(tbrGeneral)
        With tbrGeneral
            ' Buttons 0 to 2 are hidden only when they carry a tag; the F1, F3 and F6 shortcuts in
            ' frmProdPurchase_KeyDown check the same visibility before they fire.
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = False
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = False
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = False
        End With
        ' Buttons 7 and 9 are forced visible; they are the targets of the F8 and F7 shortcuts.
        tbrGeneral.Buttons(7).Visible = True
        tbrGeneral.Buttons(9).Visible = True
        Clear()
        Bold()

    End Sub

    Private Sub Clear()
        ' Setting MaxRows to 0 first discards all existing rows and their contents, so the 13 rows
        ' that follow start blank.
        grdDetails.MaxRows = 0
        grdDetails.MaxRows = 13

    End Sub

    Private Sub Bold()
        '13-09-04
        Dim intCount As Integer
        ' Row 0 is the column header row; the loop starts at column 0 so the row-header cell is
        ' bolded too.
        For intCount = 0 To grdDetails.MaxCols
            grdDetails.Row = 0
            grdDetails.Col = intCount
            grdDetails.FontBold = True
        Next
    End Sub
#End Region

#Region "Tool Bar"
    ''' <summary>
    ''' Dispatches on the button's Tag string; Add, Edit, Delete and Help have no action on this
    ''' form.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"

            Case "Edit"

            Case "Delete"

            Case "Exit"
                Me.Close()

            Case "Save"

                SaveData()

            Case "Mode"

                ' Answering No keeps the user's grid edits; answering Yes discards them by
                ' reloading from the service.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub

                init()
                LoadProcess()

            Case "Help"

            Case "Print"

                RepPrint()
                ' RepPrint writes the report file and returns False when the query gave no table;
                ' only then is the report form left unopened.
                If RepPrint() = False Then MsgBox("Datas Not Found", MsgBoxStyle.OkOnly, Me.Text) : Exit Sub

                Dim objview As New frmReports
                ' The report form displays the file that RepPrint has just written to the common
                ' application data folder.
                objview.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                objview.Show()

        End Select

    End Sub

    ''' <summary>
    ''' Builds a comma-separated list of the ids of rows the user has unchecked, skipping closed
    ''' rows and rows with no id. For example, with unchecked rows holding ids 4 and 7 and a closed
    ''' row holding id 9, the result is "4,7". The result is Nothing when no row qualifies.
    ''' </summary>
    Private Function GetProdProcessId() As String
        Dim StrVal As String
        Dim StrTempVal As String
        Dim LngProdProcessId As Integer
        Dim I As Integer
        Dim ProdPurchase As String

        With grdDetails
            For I = 1 To .MaxRows
                .Row = I : .Col = 2
                LngProdProcessId = Val(.CellTag)
                .Col = 5
                ' Closed rows are left out because their select cell holds the text "Closed",
                ' which Val reads as 0, the same value as an unchecked box.
                If Trim(.CellTag) = "Y" Then
                    ProdPurchase = "Y"
                Else
                    ProdPurchase = "N"
                End If
                .Row = I : .Col = 1
                ' Val of an unchecked box and of a blank row are both 0; a blank row is dropped
                ' only because its id is 0.
                If Val(.Text) = 0 Then
                    If Val(LngProdProcessId) <> 0 And Trim(ProdPurchase) = "N" Then
                        StrTempVal = StrTempVal & Val(LngProdProcessId) & ","
                    End If
                End If
            Next
            If Trim(StrTempVal) <> "" Then
                ' Removes the trailing comma that each appended id leaves behind.
                StrVal = Microsoft.VisualBasic.Left(Trim(StrTempVal), Len(StrTempVal) - 1)
            End If
        End With
        Return StrVal
    End Function

    ''' <summary>
    ''' Returns True to mean the save must stop, after showing the reason, and False when every
    ''' check passes; SaveData exits on True. The checks run in order: at least one row must be
    ''' checked or closed, no checked row may be closed, and no process name may appear twice.
    ''' </summary>
    Private Function valid_Tosave() As Boolean
        ''Desc : 'VALIDATION TO CHECK USER HAS SELECT ANY PROCESS FOR SAVING
        'SP : grdDetails

        Dim valid As Boolean = True
        Dim blnSelect As Boolean
        Dim lngRow As Integer
        Dim Lngcount As Long

        With grdDetails
            For lngRow = 1 To .MaxRows
                .Row = lngRow : .Col = COLSELECT
                ' A closed row counts as selected, so a grid made up only of closed rows still
                ' passes this first check.
                If Val(.Text) = 1 Or Trim(.Text) = "Closed" Then
                    blnSelect = True
                    Exit For
                End If
            Next
            If blnSelect <> True Then
                MsgBox("Atlest Enter One Process", MsgBoxStyle.Information, Me.Text)
                Return valid
            End If
            For lngRow = 1 To .MaxRows
                .Row = lngRow : .Col = 1
                If Val(.Text) = 1 Then
                    .Row = lngRow
                    .Col = 5
                    If Trim(.CellTag = "Y") Then
                        .Row = lngRow
                        .Col = 2
                        MsgBox(Trim(grdDetails.Text) & " Process Already in Use Can't Edit", MsgBoxStyle.Critical, Me.Text)
                        Return valid
                    End If
                End If
            Next
            ' The scan runs from the last row up, so the message names the duplicate in the lowest
            ' row first; CheckDup itself scans the whole grid each time.
            For Lngcount = .MaxRows To 1 Step -1
                .Row = Lngcount : .Col = COLPROCESS
                If Trim(.Text) <> "" Then
                    If CheckDup(Trim(grdDetails.Text)) = True Then
                        MsgBox("Already Process Found For - " & Trim(grdDetails.Text), MsgBoxStyle.Critical, Me.Text)
                        .Row = Lngcount : .Col = COLPROCESS
                        Return valid
                    End If
                End If
            Next
        End With
        valid = False
        Return valid
    End Function

    'SaveData: 27-MARCH-07
    Private Sub SaveData()
        ' Saves in two phases: it deletes the unchecked processes that no costing record uses,
        ' then sends every checked or closed row to ProdProcessSave. On success it writes a
        ' history entry and reloads the grid. If any unchecked process is found in costing,
        ' nothing is saved and the grid is reloaded.
        Dim strResult As String
        Dim WSDoc As WovenServ.WovenService
        Dim drProcess As DataRow
        Dim dtProcessTable As DataTable
        Dim dsProcess As DataSet
        Dim strSql As String
        Dim xmlDocument As System.Xml.XmlDocument
        Dim lngRowInc As Long
        If valid_Tosave() = True Then Exit Sub
        dsProcess = New DataSet("tblProdProcess")
        xmlDocument = New System.Xml.XmlDocument
        WSDoc = New WovenServ.WovenService
        Me.Cursor = Cursors.WaitCursor

        dtProcessTable = New DataTable("tblProdProcess")

        With dtProcessTable

            .Columns.Add("ProdProcessID", Type.GetType("System.Int32"))
            .Columns.Add("ProdName", Type.GetType("System.String"))
            .Columns.Add("ProdCode", Type.GetType("System.String"))
            .Columns.Add("ProdPurchase", Type.GetType("System.String"))
            .Columns.Add("Type", Type.GetType("System.String"))
            .Columns.Add("LeadDays", Type.GetType("System.Int32"))
            .Columns.Add("Slno", Type.GetType("System.Int32"))
            .Columns.Add("DepdProcessid", Type.GetType("System.Int32"))
            .Columns.Add("Defal", Type.GetType("System.String"))
            .Columns.Add("PaidByTorsatra", Type.GetType("System.String"))
            .Columns.Add("Active", Type.GetType("System.String"))

        End With

        ' Only rows that are checked or closed go into the table; unchecked rows are dealt with by
        ' the delete phase below.
        For lngRowInc = 1 To grdDetails.MaxRows
            grdDetails.Row = lngRowInc : grdDetails.Col = COLSELECT
            If Val(grdDetails.Text) = 1 Or Trim(grdDetails.Text) = "Closed" Then

                grdDetails.Row = lngRowInc
                grdDetails.Col = 5

                drProcess = dtProcessTable.NewRow

                grdDetails.Row = lngRowInc : grdDetails.Col = COLPROCESS
                ' Rows added in the grid have no id tag, so they are sent with ProdProcessID 0.
                drProcess("ProdProcessID") = Val(grdDetails.CellTag)
                drProcess("ProdName") = Trim(grdDetails.Text)

                grdDetails.Col = COLPRODCODE
                drProcess("ProdCode") = Trim(grdDetails.Text)

                grdDetails.Col = COLPRODPROCESS
                ' The "yes" text test covers closed rows, where LockGrid has replaced the purchase
                ' check box with the words Yes or No.
                If Val(grdDetails.Text) = 1 Or LCase(Trim(grdDetails.Text)) = "yes" Then
                    drProcess("ProdPurchase") = "Y"
                Else
                    drProcess("ProdPurchase") = "N"
                End If

                grdDetails.Col = COLTYPE
                ' The reverse of the mapping in LoadProcess: indexes 1 to 6 give C, S, Z, P, I, X,
                ' and index 0 or any other value gives "N".
                If grdDetails.TypeComboBoxCurSel = 1 Then
                    drProcess("Type") = "C"
                ElseIf grdDetails.TypeComboBoxCurSel = 2 Then
                    drProcess("Type") = "S"
                ElseIf grdDetails.TypeComboBoxCurSel = 3 Then
                    drProcess("Type") = "Z"
                ElseIf grdDetails.TypeComboBoxCurSel = 4 Then
                    drProcess("Type") = "P"
                ElseIf grdDetails.TypeComboBoxCurSel = 5 Then
                    drProcess("Type") = "I"
                ElseIf grdDetails.TypeComboBoxCurSel = 6 Then
                    drProcess("Type") = "X"
                Else
                    drProcess("Type") = "N"
                End If

                grdDetails.Col = COLDAYS
                drProcess("LeadDays") = Val(grdDetails.Text)
                ' The grid row number is saved as the serial number, so any order set with the
                ' Up/Down columns is kept.
                drProcess("Slno") = lngRowInc

                grdDetails.Col = ColDependent
                ' The dependent id comes from the cell tag, not the text; grdDetails_KeyUpEvent
                ' resets it to 0 when the text is cleared.
                drProcess("DepdProcessid") = Val(grdDetails.CellTag)

                grdDetails.Col = ColDefaul
                drProcess("Defal") = IIf(Val(grdDetails.Text) = 1, "Y", "N")

                grdDetails.Col = ColPaidByTorsatra
                drProcess("PaidByTorsatra") = IIf(Val(grdDetails.Text) = 1, "Y", "N")

                grdDetails.Col = ColActive
                drProcess("Active") = IIf(Val(grdDetails.Text) = 1, "Y", "N")

                dtProcessTable.Rows.Add(drProcess)

            End If


        Next

        dsProcess.Tables.Add(dtProcessTable)

        Try

            'Deleting the Process Before saving the Process
            WSDoc = New WovenServ.WovenService
            Dim dsProcessDelete As New DataSet, strDeleteProcess As String

            Dim strDeletedProcess As String = GetProdProcessId()
            If Len(strDeletedProcess) <> 0 Then
                ' Looks up costing records that refer to any of the unchecked process ids, using
                ' the id list from GetProdProcessId.
                StrQuery = "select CostNo from tblPreCostProcessDtl   where ProdProcessId  in (" & strDeletedProcess & ")"
                strDeleteProcess = WSDoc.ExecuteQuery(Trim(StrQuery)).OuterXml

                xmlDocument.LoadXml(strDeleteProcess)
                dsProcessDelete = cnvtToDs(xmlDocument)

                ' Any table in the converted result is treated as proof that the processes are in
                ' use, so the whole save is abandoned and the grid reloaded, discarding the user's
                ' edits.
                If dsProcessDelete.Tables.Count <> 0 Then 'Check With Costing Exists
                    Me.Cursor = Cursors.Default
                    MsgBox("This Process is Used in Costing You can't Delete", MsgBoxStyle.Critical, Me.Text)
                    init()

                    LoadProcess()
                    Exit Sub
                Else
                    WSDoc.ExecuteQuery("Delete From tblProdProcessMst Where ProdProcessId in (" & strDeletedProcess & ")")
                End If
            End If

        Catch ex As Exception
        End Try

        Try
            ' The service returns an empty string on success and a message otherwise; an exception
            ' is shown and the save stops with the grid unchanged.
            strResult = WSDoc.ProdProcessSave(GetXMLDoc(dsProcess))

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        Me.Cursor = Cursors.Default
        If Trim(strResult) = "" Then
            Me.Cursor = Cursors.Default
            ' History is written only after a successful save, using OpType and the track-changes
            ' note entered through LabelTrackChanges.
            HistorySave()
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(strResult, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        WSDoc.Dispose()

        ' Reloading afterwards replaces the grid with the saved state, so new rows pick up their
        ' ids and closed rows are locked again.
        init()

        LoadProcess()

    End Sub

#End Region

#Region "Toolbar click"
    ''' <summary>
    ''' If the active row is the last one, a row is appended. Otherwise the grid grows by one and a
    ''' blank row is inserted at the active row, pushing the rows below it down. MaxRows is raised
    ''' before the insert so the grid has room for the extra row.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click

        If grdDetails.ActiveRow = grdDetails.MaxRows Then
            grdDetails.MaxRows = grdDetails.MaxRows + 1
        Else
            grdDetails.MaxRows = grdDetails.MaxRows + 1
            grdDetails.InsertRows(grdDetails.ActiveRow, 1)
            grdDetails.Row = grdDetails.ActiveRow
            grdDetails.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Runs when a cell leaves edit mode with a change. It checks the active row's process name
    ''' against all other rows and, if the name appears twice, returns focus to that row's name
    ''' cell.
    ''' </summary>
    Private Sub grdDetails_EditModeEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdDetails.EditModeEvent
        'DESC: CHECK FOR DUPLICATE PROCESS AFTER EDITING

        Dim StrText As String

        If e.changeMade = False Then Exit Sub  'if no change then exit
        grdDetails.Row = grdDetails.ActiveRow : grdDetails.Col = COLPROCESS
        StrText = Trim(grdDetails.Text)
        If Trim(grdDetails.Text) = "" Then Exit Sub


        ' CheckDup counts the edited row itself as one match, so this is True only when another
        ' row has the same name.
        If CheckDup(Trim(grdDetails.Text)) = True Then
            MsgBox("Process Desc Already Exists", MsgBoxStyle.Critical, Me.Text)
            grdDetails.Row = e.row : grdDetails.Col = 2
            grdDetails.Focus()
            grdDetails.Action = FPSpread.ActionConstants.ActionActiveCell
        End If

    End Sub


    ''' <summary>
    ''' Compares names case-insensitively after trimming and returns True on the second match. For
    ''' example, "Dyeing" in row 2 and " dyeing" in row 6 gives True, while a single occurrence
    ''' gives False because the caller's own row is the first match.
    ''' </summary>
    Private Function CheckDup(ByVal StrText As String) As Boolean
        Dim blnDup As Boolean = False
        Dim Lng As Long
        With grdDetails

            For Lng = 1 To .MaxRows
                .Row = Lng : .Col = COLPROCESS
                If UCase(Trim(.Text)) = UCase(Trim(StrText)) Then
                    If blnDup = True Then Return True
                    blnDup = True
                End If

            Next Lng
        End With
        Return False
    End Function

    Private Sub frmProdPurchase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        With grdDetails
            ' Column 5 holds the code and the status tag; its width is set to zero on every
            ' activation, so it stays hidden even after a reload.
            .ColWidth(5) = 0
        End With
    End Sub

    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    'Writes the process list to an HTML report
    Private Function RepPrint() As Boolean

        Dim RtnStr As Boolean = False
        Dim StrTitle, StrTitle1, StrCap, StrRec, strRecord, strFileName, strQry, strAry As String

        Dim WSWoven As New WovenServ.WovenService
        Dim InsDS As New DataSet
        Dim xmlDocument As New System.Xml.XmlDocument
        Dim WS As New WovenServ.WovenService
        Dim PaySchDS As New DataSet
        Dim I As Long
        Me.Cursor = Cursors.WaitCursor

        Try
            strRecord = Nothing
            ' Reads straight from the master table ordered by id, so the report reflects saved
            ' data, not unsaved grid edits.
            strQry = "Select ProdName,ProdPurchase from tblProdProcessmst order by ProdProcessId"
            strRecord = WSWoven.ExecuteQuery(Trim(strQry)).OuterXml
            xmlDocument.LoadXml(strRecord)
            PaySchDS = cnvtToDs(xmlDocument)

            StrTitle = ""
            StrTitle = "<Html><Body><Center > <B><Font Face=Verdana size = 2>Production Process Details</Font></Center></B> </H2><Center><TABLE border=1 cellspacing = 0 width=320 bordercolordark=white bordercolorlight=gray> "

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return RtnStr
        End Try
        Me.Cursor = Cursors.Default

        ' Any earlier report file is deleted before the new one is created, so the viewer never
        ' shows stale content.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) <> 0 Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If

        Try

            Dim fs As IO.FileStream = New _
                        IO.FileStream(Application.CommonAppDataPath & "\Report.html", _
                                IO.FileMode.Create)
            Dim sw As IO.StreamWriter = New IO.StreamWriter(fs)

            If PaySchDS.Tables.Count <> 0 Then

                Dim dr As DataRow
                dr = PaySchDS.Tables(0).Rows(0)

                StrTitle = StrTitle + " <TR><TD Width = 30 > <Font Face=Verdana size=1 align = Center> S.No   &nbsp; </FONT> </TD> "
                StrTitle = StrTitle + " <TD Width = 150 > <Font Face=Verdana size=1 align = Center> Production Name &nbsp; </FONT> </TD> "
                StrTitle = StrTitle + " <TD Width = 100 > <Font Face=Verdana size=1 align = Center> Status  &nbsp; </FONT> </TD></TR> "

                For I = 0 To PaySchDS.Tables(0).Rows.Count - 1
                    dr = PaySchDS.Tables(0).Rows(I)
                    ' The serial number is the dataset position plus 1, not the saved Slno.
                    StrTitle = StrTitle + " <TR><TD Width = 30 align = center><Font Face=Verdana size=1 Color=Black align = Center>" & Val(I) + 1 & "&nbsp;</FONT> </TD>"
                    StrTitle = StrTitle + " <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(dr("ProdName")) & "&nbsp;</FONT> </TD>"
                    ' "Y" prints as YES and every other value prints as NO.
                    StrTitle = StrTitle + " <TD  Width = 100><Font Face=Verdana size=1 Color=Black>" & IIf(Trim(dr("ProdPurchase")) = "Y", "YES", "NO") & "&nbsp;</FONT> </TD></TR>"
                    dr = Nothing
                Next I

                StrTitle = StrTitle + " </Table><P></P> <Center>"
                dr = Nothing

                RtnStr = True
            End If


            StrTitle = StrTitle + "  </Body></Html>"
            sw.Write(StrTitle)
            sw.Close()
            fs.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

        Return RtnStr

    End Function

    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by position: F1 to 0, F3 to 1, F6 to 2, F9 to 4, F5 to
    ''' 5, F8 to 7, F2 to 8 and F7 to 9. A key fires only while its button is visible, which init
    ''' controls.
    ''' </summary>
    Private Sub frmProdPurchase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F1 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Windows.Forms.Keys.F3 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Windows.Forms.Keys.F6 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Windows.Forms.Keys.F7 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Windows.Forms.Keys.F8 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Windows.Forms.Keys.F9 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, e1)
        End If
        If e.KeyCode = Windows.Forms.Keys.F2 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(sender, e1)
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared lookup dialog over every process in the master table and writes the chosen
    ''' process into the active row's dependent column. The column arrays, HelpQry and HelpDT are
    ''' shared with frmHelp, so they are set before the dialog opens and read after it closes.
    ''' </summary>
    Private Sub ProcessHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Dim Cnt As Integer
        Dim strCondition As String
        Dim I As Integer

        '28-07-04
        Dim strValue As String
        Dim NewRowNo As Integer
        Dim mresult As MsgBoxResult
        Dim mstyle As MsgBoxStyle
        Try
            ReDim StrColName(2)
            ReDim StrColCap(2)
            ReDim StrColWidth(2)
            StrColName(0) = "ProdProcessID"
            StrColName(1) = "ProdName"
            StrColName(2) = "LeadDays"

            StrColCap(0) = "ProdProcessID"
            StrColCap(1) = "ProdName"
            StrColCap(2) = "LeadDays"


            ' A width of zero keeps the id column in the lookup but hides it from view.
            StrColWidth(0) = 0
            StrColWidth(1) = 150
            StrColWidth(2) = 50


            Dim ObjHelp As New frmHelp
            Dim StrProcess As String = ""
            HelpQry = "   Select ProdProcessID ,ProdName,LeadDays From  tblProdProcessMSt   " _
                        & StrProcess
            With grdDetails
                ' The dialog is shown only when PopulateControls returns True.
                If ObjHelp.PopulateControls(1, "ProcessHelp", 1, StrDefText, True) = True Then
                    ObjHelp.ShowDialog()
                End If
                ' Only the first selected row is used: its id goes into the dependent cell's tag
                ' and its name into the cell text. If HelpDT is empty, the cell is left as it was.
                If HelpDT.Rows.Count <> 0 Then
                    .Row = .ActiveRow : .Col = 7
                    .CellTag = HelpDT.Rows(0)("ProdProcessID")
                    .Text = HelpDT.Rows(0)("ProdName")
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try


    End Sub

    Private Sub grdDetails_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        With grdDetails
            ' Works only when the active column is 7, the dependent process column.
            .Row = .ActiveRow : .Col = 7
            If .ActiveCol = 7 Then
                ' F2 opens the lookup only when no dependent is set yet (tag 0); Delete clears
                ' both the name and the id.
                If e.keyCode = Keys.F2 AndAlso Val(.CellTag) = 0 Then
                    ProcessHelp(.Text, "")
                ElseIf e.keyCode = Keys.Delete Then
                    .Row = .ActiveRow : .Col = .ActiveCol
                    .Text = "" : .CellTag = 0
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' A click in the select column gives an empty Type cell the default "None". A click in ColDown
    ''' or ColUp swaps the whole row with its neighbour through GetValue and PutValue; for example,
    ''' clicking Down on row 3 puts row 4's data in row 3 and row 3's data in row 4.
    ''' </summary>
    Private Sub grdDetails_ClickEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ClickEvent) Handles grdDetails.ClickEvent
        With grdDetails
            Dim temp1, temp2 As Proc

            .Row = .ActiveRow : .Col = COLSELECT
            If Val(.ActiveCol) = 1 Then
                .Col = COLTYPE
                If .Text = "" Then .Text = "None"
            End If
            If grdDetails.ActiveCol = ColDown Then
                'When down arrow is clicked
                If .ActiveRow < .MaxRows Then
                    ' Both rows are read before either is written, so neither row's data is
                    ' overwritten before it is saved in temp1 and temp2.
                    temp1 = GetValue(.ActiveRow)   ' Takes current row data
                    temp2 = GetValue(.ActiveRow + 1)   ' Below row data
                    PutValue(.ActiveRow + 1, temp1)    ' Puts current row data one below to it
                    PutValue(.ActiveRow, temp2)        ' Puts below row data to current row
                End If
            ElseIf grdDetails.ActiveCol = ColUp Then
                ' Row 1 cannot move up and the last row cannot move down, so the swap never goes
                ' outside the grid.
                If .ActiveRow > 1 Then
                    temp1 = GetValue(.ActiveRow)       ' Takes current row data
                    temp2 = GetValue(.ActiveRow - 1)   ' Above row data
                    PutValue(.ActiveRow - 1, temp1)    ' Puts current row data one above to it
                    PutValue(.ActiveRow, temp2)        ' Puts above row data to current row
                End If
            End If

        End With

    End Sub

    ''Desc : This function is used to move a row
    Private Function DownButton(ByVal row As Integer)
        Try

            With grdDetails
                .Row = row
                If Val(.ActiveCol) = 9 And (row <> grdDetails.MaxRows) Then
                    '''''Down And Up click
                    .Row = row : .Col = 1
                    Down_Select = Val(.Text)
                    .Col = 2
                    Down_pname = Trim(.Text)
                    Down_pid = Val(.CellTag)
                    .Col = 3
                    Down_Type = CInt(.TypeComboBoxCurSel)
                    .Col = 5
                    Down_prodpurchase = Trim(.Text)
                    Down_prodpurchaseid = Trim(.CellTag)
                    .Col = 6
                    Down_leaddays = Trim(.Text)
                    .Col = 7
                    Down_DeptProcess = Trim(.Text)
                    Down_DeptProcessid = Val(.CellTag)
                    .Col = 8
                    Down_defaul = Val(.Value)

                    .Row = row + 1 : .Col = 1
                    Down1_Select = Val(.Text)
                    .Col = 2
                    Down1_pname = .Text
                    Down1_pid = .CellTag
                    .Col = 3
                    Down1_Type = CInt(.TypeComboBoxCurSel)
                    .Col = 5
                    Down1_prodpurchase = Trim(.Text)
                    Down1_prodpurchaseid = Trim(.CellTag)
                    .Col = 6
                    Down1_leaddays = Trim(.Text)
                    .Col = 7
                    Down1_DeptProcess = Trim(.Text)
                    Down1_DeptProcessid = Val(.CellTag)
                    .Col = 8
                    Down1_defaul = Val(.Value)

                    ' The first row's buffered values go into the row below and the neighbour's
                    ' values go into the original row; the active cell then follows the moved row.
                    .Row = row + 1 : .Col = 1
                    .Text = Down_Select
                    .Col = 2
                    .Text = Down_pname
                    .CellTag = Down_pid
                    .Col = 3
                    .TypeComboBoxCurSel = Down_Type
                    .Col = 5
                    .Text = Down_prodpurchase
                    .CellTag = Down_prodpurchaseid
                    .Col = 6
                    .Text = Down_leaddays
                    .Col = 7
                    .Text = Down_DeptProcess
                    .CellTag = Down_DeptProcessid
                    .Col = 8
                    .Value = Down_defaul

                    .Row = row : .Col = 1
                    .Text = Down1_Select
                    .Col = 2
                    .Text = Down1_pname
                    .CellTag = Down1_pid
                    .Col = 3
                    .TypeComboBoxCurSel = Down1_Type
                    .Col = 5
                    .Text = Down1_prodpurchase
                    .CellTag = Down1_prodpurchaseid
                    .Col = 6
                    .Text = Down1_leaddays
                    .Col = 7
                    .Text = Down1_DeptProcess
                    .CellTag = Down1_DeptProcessid
                    .Col = 8
                    .Value = Down1_defaul
                    .Row = row + 1 : .Col = 9
                    .Action = FPSpread.ActionConstants.ActionActiveCell
                    .Focus()
                End If
            End With
        Catch ex As Exception
            MsgBox(ex, MsgBoxStyle.Information, Me.Text)
        End Try
        LockGrid()

    End Function

    ''' <summary>
    ''' Writes a Proc into the given row and rebuilds each cell's type. The select cell becomes a
    ''' check box for "1" or "0" and blue static text otherwise, for example "Closed". When the
    ''' status tag is "Y", the name, purchase, days and dependent cells become static text. Returns
    ''' the Proc unchanged.
    ''' </summary>
    Private Function PutValue(ByVal Row As Integer, ByVal Temp1 As Proc)
        With grdDetails
            .Col = COLSELECT
            .Row = Row
            If Temp1.Sel = "1" Then
                .CellType = FPSpread.CellTypeConstants.CellTypeCheckBox
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                .Text = 1
            ElseIf Temp1.Sel = "0" Then
                .CellType = FPSpread.CellTypeConstants.CellTypeCheckBox
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                .Text = 0
            Else
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                .ForeColor = System.Drawing.Color.Blue
                .Text = Temp1.Sel
            End If

            .Col = COLPROCESS
            If Temp1.CellTag = "Y" Then
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            Else
                .CellType = FPSpread.CellTypeConstants.CellTypeEdit
            End If
            ' The id and dependent id go back into the cell tags where SaveData and
            ' GetProdProcessId expect them.
            .CellTag = Temp1.ProdProcessId
            .Text = Temp1.ProdName

            .Col = COLTYPE
            .TypeComboBoxCurSel = Temp1.Type
            .Col = COLPRODPROCESS
            If Temp1.CellTag = "Y" Then
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                .ForeColor = System.Drawing.Color.Blue
            Else
                .CellType = FPSpread.CellTypeConstants.CellTypeCheckBox
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
            End If
            .Text = Temp1.Purchase
            .Col = COLPRODCODE
            ' The status is restored into the code cell's tag, so LockGrid and the save checks
            ' still see the moved row as closed.
            .CellTag = Temp1.Status
            .Text = Temp1.ProdCode

            .Col = COLDAYS
            If Temp1.CellTag = "Y" Then
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
            Else
                .CellType = FPSpread.CellTypeConstants.CellTypeEdit
            End If
            .Text = Temp1.LeadDays
            .Col = ColDependent
            If Temp1.CellTag = "Y" Then
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            Else
                .CellType = FPSpread.CellTypeConstants.CellTypeEdit
            End If
            .CellTag = Temp1.DeptProcessId
            .Text = Temp1.Dependent_Process
            .Col = ColDefaul
            .Text = Temp1.Deflt
            .Col = ColPaidByTorsatra
            .Text = Temp1.PaidBy
            .Col = ColActive
            .Text = Temp1.Active
        End With
        Return Temp1
    End Function

    ''' <summary>
    ''' Reads one row into a Proc, covering the select, name, type, purchase, code, days, dependent,
    ''' default, paid-by and active columns. Numeric fields go through Val, so blank cells become 0.
    ''' </summary>
    Private Function GetValue(ByVal Row As Integer) As Proc
        Dim Temp As Proc
        With grdDetails
            .Col = COLSELECT
            .Row = Row
            Temp.Sel = .Text
            .Col = COLPROCESS
            Temp.ProdProcessId = Val(.CellTag)
            Temp.ProdName = .Text
            .Col = COLTYPE
            Temp.Type = .TypeComboBoxCurSel
            .Col = COLPRODPROCESS
            Temp.Purchase = .Text
            .Col = COLPRODCODE
            ' CellTag and Status both come from the code cell's tag; Status is trimmed and is the
            ' value PutValue writes back.
            Temp.CellTag = .CellTag
            Temp.Status = Trim(.CellTag)
            Temp.ProdCode = .Text
            .Col = COLDAYS
            Temp.LeadDays = Val(.Text)
            .Col = ColDependent
            Temp.DeptProcessId = Val(.CellTag)
            Temp.Dependent_Process = .Text
            .Col = ColDefaul
            Temp.Deflt = Val(.Text)
            .Col = ColPaidByTorsatra
            Temp.PaidBy = Val(.Text)
            .Col = ColActive
            Temp.Active = Val(.Text)
        End With
        GetValue = Temp

    End Function


    ''' <summary>
    ''' Mirror of DownButton: when the active column is 10 and the active row is not the first, it
    ''' swaps the given row with the one above it using the same shared Down_ and Down1_ fields,
    ''' then calls LockGrid.
    ''' </summary>
    Private Function UpButton(ByVal row As Integer)

        With grdDetails
            If (Val(.ActiveCol) = 10) And .ActiveRow <> 1 Then
                '''''Down And Up click
                .Row = row : .Col = 1
                Down_Select = Val(.Text)
                .Col = 2
                Down_pname = Trim(.Text)
                Down_pid = Val(.CellTag)
                .Col = 3
                Down_Type = CInt(.TypeComboBoxCurSel)
                .Col = 5
                Down_prodpurchase = Trim(.Text)
                Down_prodpurchaseid = Trim(.CellTag)
                .Col = 6
                Down_leaddays = Trim(.Text)
                .Col = 7
                Down_DeptProcess = Trim(.Text)
                Down_DeptProcessid = Val(.CellTag)
                .Col = 8
                Down_defaul = Val(.Value)

                .Row = row - 1 : .Col = 1
                Down1_Select = Val(.Text)
                .Col = 2
                Down1_pname = .Text
                Down1_pid = .CellTag
                .Col = 3
                Down1_Type = CInt(.TypeComboBoxCurSel)
                .Col = 5
                Down1_prodpurchase = Trim(.Text)
                Down1_prodpurchaseid = Trim(.CellTag)
                .Col = 6
                Down1_leaddays = Trim(.Text)
                .Col = 7
                Down1_DeptProcess = Trim(.Text)
                Down1_DeptProcessid = Val(.CellTag)
                .Col = 8
                Down1_defaul = Val(.Value)

                .Row = row - 1 : .Col = 1
                .Text = Down_Select
                .Col = 2
                .Text = Down_pname
                .CellTag = Down_pid
                .Col = 3
                .TypeComboBoxCurSel = Down_Type
                .Col = 5
                .Text = Down_prodpurchase
                .CellTag = Down_prodpurchaseid
                .Col = 6
                .Text = Down_leaddays
                .Col = 7
                .Text = Down_DeptProcess
                .CellTag = Down_DeptProcessid
                .Col = 8
                .Value = Down_defaul

                .Row = row : .Col = 1
                .Text = Down1_Select
                .Col = 2
                .Text = Down1_pname
                .CellTag = Down1_pid
                .Col = 3
                .TypeComboBoxCurSel = Down1_Type
                .Col = 5
                .Text = Down1_prodpurchase
                .CellTag = Down1_prodpurchaseid
                .Col = 6
                .Text = Down1_leaddays
                .Col = 7
                .Text = Down1_DeptProcess
                .CellTag = Down1_DeptProcessid
                .Col = 8
                .Value = Down1_defaul
                .Row = row - 1 : .Col = 9
                .Action = FPSpread.ActionConstants.ActionActiveCell
                .Focus()
            End If
        End With
        LockGrid()


    End Function


    Private Sub grdDetails_DblClick(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdDetails.DblClick
        With grdDetails
            .Row = .ActiveRow : .Col = 7
            ' Double-clicking the dependent column opens the lookup with the current text as its
            ' starting filter, whether or not an id is already set.
            If e.col = 7 Then ProcessHelp(Trim(.Text), "")
        End With
    End Sub

    Private Sub grdDetails_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdDetails.KeyUpEvent
        With grdDetails
            ' Emptying the dependent cell's text resets its id to 0, so a cleared dependency is
            ' saved as 0 and F2 can open the lookup again.
            .Row = .ActiveRow : .Col = 7
            If Len(.Text) = 0 Then .CellTag = 0
        End With
    End Sub

    Private Sub grdDetails_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyPressEvent) Handles grdDetails.KeyPressEvent
        If e.keyAscii = 32 Then
            If grdDetails.ActiveCol = ColDown Then
            ElseIf grdDetails.ActiveCol = ColUp Then
            End If
        End If

    End Sub

    Private Sub grdDetails_Advance(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdDetails.Advance

    End Sub

    ''' <summary>
    ''' Fills the shared history fields in Common and then saves them. Form id 27 identifies this
    ''' form, and the track-changes note is cut to its first 200 characters.
    ''' </summary>
    Private Sub HistorySave()

        Common.History_Form_Id = 27

        Common.History_Transaction_Comments = "Production Process : "

        Common.History_Transaction_Type = OpType

        Common.History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)

        Common.SaveHistory()

    End Sub


    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click

        ' The typed note is kept in the label's Tag until the next save or until init clears it;
        ' cancelling the input box stores an empty string.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")

    End Sub
#End Region

End Class
