Option Strict Off
Option Explicit On
''' <summary>
''' Maintains the list of sizes stored in tblSizeMst. The grid shows them in SizeSlNo order, and
''' double-clicking a row selects one into txtSize. Save either writes that single size or, after
''' rows are reordered, writes the whole grid back with new serial numbers.
''' </summary>
Public Class FrmSizeMst
    Dim intHlpcolor As Color = Color.FromArgb(247, 254, 214)
    ''' <summary>
    ''' Holds "New", "Edit", "Delete" or "". The toolbar, Save and Init set it, and HistorySave
    ''' records it as the transaction type.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' delete() adds DT to this dataset before sending it and removes it again in its Finally
    ''' block, so the same table can be added on a later call.
    ''' </summary>
    Dim DsDel As New DataSet("DSdel")
    Dim CurrentYear As String
    Dim rcount As Integer
    ''' <summary>
    ''' Retrieve replaces this with a fresh empty table each time the form reloads, and delete()
    ''' sends it.
    ''' </summary>
    Dim DT As New DataTable
    Dim DR As DataRow
    Private chk As Integer = 0
    ''' <summary>
    ''' Moverow sets this to True when two rows are swapped and Init resets it. While it is True,
    ''' Save skips the single-record check and resends the order of every grid row.
    ''' </summary>
    Dim BoolChkStatus As Boolean = False

    ''' <summary>
    ''' Column 1 holds the serial number, is hidden by Load_Grid, and carries a row id in its
    ''' CellTag for Moverow. Column 2 holds the size text with SizeId in its CellTag. Columns 3 and
    ''' 4 are the buttons Moverow treats as move up and move down.
    ''' </summary>
    Private Const COLSlNo As Integer = 1
    Private Const COLSIZE As Integer = 2
    Private Const COLFORWARD As Integer = 3
    Private Const COLBACKWARD As Integer = 4
    Dim BoolDel As Boolean

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Ena_Dis(ByVal Ena As Boolean)
        grddetails.Enabled = Ena
    End Sub


    ''' <summary>
    ''' Dropping MaxRows to 0 before setting it to 10 discards every cell's text and tags, leaving
    ''' ten blank rows. A tag of 0 on txtSize means no size is selected, which DeleteData rejects
    ''' and Save treats as a new record.
    ''' </summary>
    Private Sub ClearGrid()
        grddetails.MaxRows = 0
        grddetails.MaxRows = 10
        OpType = ""

        txtSize.Text = ""
        txtSize.Tag = 0
        lblSize.Tag = 0

        Dim BoolDel As Boolean = False
    End Sub

    ''' <summary>
    ''' Runs on load and after every save or delete. ClearGrid runs before Retrieve so that rows
    ''' beyond the fetched count are already blank when Load_Grid fills the top rows.
    ''' </summary>
    Private Sub Init()
        OpType = ""
        BoolChkStatus = False
        ClearGrid()
        LabelTrackChanges.Tag = ""
        Retrieve()
    End Sub

    Private Sub FrmHolidayMst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    ''' <summary>
    ''' A size must first be picked by double-clicking the grid, which puts its SizeId in
    ''' txtSize.Tag. HistorySave runs before Init because it reads txtSize.Text and OpType, and Init
    ''' clears both. OpType is "Delete" here because the toolbar sets it before calling.
    ''' </summary>
    Private Sub DeleteData()
        Dim dsQc As New DataSet
        Dim strXmlCust, strCust As String
        Dim z As New WovenServ.WovenService

        Try
            If Val(txtSize.Tag) = 0 Then
                MsgBox("Please Select The Size", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                grddetails.SetActiveCell(COLSIZE, 1)
                grddetails.Focus()
                Exit Sub
            End If

            strCust = " Delete From tblsizeMst where SizeId=" & Trim(txtSize.Tag)
            strXmlCust = z.ExecuteQuery(strCust).OuterXml
            MsgBox("Record Deleted", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            HistorySave()
            Init()
            grddetails.SetActiveCell(COLSIZE, 1)
            grddetails.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
        End Try

    End Sub
    ''' <summary>
    ''' Checks only that txtSize is not blank and returns False otherwise. With OpType "New" it
    ''' prompts the user to type a size. In every other case it prompts for a selection and moves
    ''' focus to the first size cell of the grid.
    ''' </summary>
    Private Function valid_ToSave() As Boolean
        Dim bln As Boolean
        valid_ToSave = False
        If OpType = "New" Then
            If Trim(txtSize.Text) = "" Then
                MsgBox("Please Enter The Size ", MsgBoxStyle.Information, Me.Text)
                txtSize.Focus()
                Exit Function
            End If
        Else
            If Trim(txtSize.Text) = "" Then
                MsgBox("Please Select The Size ", MsgBoxStyle.Information, Me.Text)
                grddetails.SetActiveCell(COLSIZE, 1)
                grddetails.Focus()
                Exit Function
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' The two branches below are independent, so one call can write the selected size and then the
    ''' full grid order. The service replies with a string: an empty reply means success, so history
    ''' is recorded and the form reloads. Any other text is shown as an error and the form still
    ''' reloads.
    ''' </summary>
    Private Sub Save()
        Dim bln_fg As Boolean
        ' After a reorder, an empty txtSize is allowed, because the grid branch needs no selected
        ' size.
        If BoolChkStatus = False Then
            If valid_ToSave() = False Then Exit Sub
        End If
        Dim ds As New DataSet("tblSizeMst")
        Dim StrXML As String
        Dim row As Long
        Dim doc As New System.Xml.XmlDocument
        Dim co As WovenServ.WovenService
        co = New WovenServ.WovenService

        'start Mousebusy
        Cursor = Cursors.WaitCursor

        Try

            If Not txtSize.Text = "" Then

                ds = New DataSet("tblSizeMst")
                Dim DT As New DataTable("tblSizeMst")
                With DT
                    .Columns.Add("SizeId", Type.GetType("System.Int32"))
                    .Columns.Add("Sizes", Type.GetType("System.String"))
                    .Columns.Add("SizeSlno", Type.GetType("System.Int32"))
                    .Columns.Add("OPType", Type.GetType("System.String"))
                End With
                'Insert NewElement
                OpType = If(Val(txtSize.Tag) = 0, "New", "Edit")
                Dim Dr_New As DataRow
                Dr_New = DT.NewRow()
                Dr_New("SizeId") = Val(txtSize.Tag)
                Dr_New("Sizes") = Trim(txtSize.Text)
                Dr_New("SizeSlno") = Val(lblSize.Tag)
                Dr_New("OpType") = Trim(OpType)
                DT.Rows.Add(Dr_New)
                ds.Tables.Add(DT)
                co.Dispose()
                co = New WovenServ.WovenService
                StrXML = co.bSizeSave(GetXMLDoc(ds))
            End If

            ' Sends one row per grid row, up to MaxRows, including blank ones, which go with
            ' SizeId 0 and empty Sizes. SizeSlno is renumbered from the grid position. For
            ' example, if "M" (id 7) was moved above "S" (id 3), rows go as (7, "M", 1) and (3,
            ' "S", 2).
            If BoolChkStatus = True Then

                'Update Existing Element
                OpType = "Edit"
                ds = New DataSet("tblSizeMst")
                Dim DT As New DataTable("tblSizeMst")                             'Create a New Data table Element
                'Add Columns to the data Element
                With DT
                    .Columns.Add("SizeId", Type.GetType("System.Int32"))
                    .Columns.Add("Sizes", Type.GetType("System.String"))
                    .Columns.Add("SizeSlno", Type.GetType("System.Int32"))
                    .Columns.Add("OPType", Type.GetType("System.String"))

                End With

                'Add the Various Details into the Table.
                Dim intI As Integer = 0
                For row = 1 To grddetails.MaxRows
                    Dim Dr_Exists As DataRow
                    grddetails.Row = row
                    Dr_Exists = DT.NewRow()
                    With grddetails
                        intI = intI + 1
                        .Col = COLSIZE
                        Dr_Exists("Sizes") = Trim(.Text)
                        Dr_Exists("SizeId") = Val(.CellTag)
                        Dr_Exists("SizeSlno") = intI
                        Dr_Exists("OpType") = Trim(OpType)
                    End With
                    DT.Rows.Add(Dr_Exists)  'Add the row to the Table
                Next
                ds.Tables.Add(DT)   'Add the table to the dataset
                co.Dispose()
                co = New WovenServ.WovenService
                StrXML = co.bSizeSave(GetXMLDoc(ds))
            End If

        Catch ex As Exception
            co.Dispose()
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try
        co.Dispose()
        Cursor = Cursors.Default    'Set The Cursor status back to Normal
        If StrXML = "" Then
            HistorySave()
            Cursor = Cursors.Default
            MsgBox("Record Saved", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Init()
        ElseIf Len(Trim(StrXML)) <> 0 Then
            MsgBox(StrXML, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Init()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the clicked button's Tag. "New" only sets OpType and leaves the text box as it
    ''' is. "Edit" trims the grid to the rows that hold data and moves to the last one. "Delete"
    ''' asks for confirmation and sets OpType before DeleteData so that history records it.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        With e.Button
            Select Case .Tag
                Case "New"
                    OpType = "New"
                Case "Save"
                    Save()
                    chk = 0
                Case "Edit"
                    OpType = "Edit"
                    Ena_Dis(True)
                    grddetails.MaxRows = grddetails.DataRowCnt
                    grddetails.SetActiveCell(COLSlNo, grddetails.MaxRows)
                    grddetails.Focus()

                Case "Mode"
                    Init()
                Case "Delete"
                    If MsgBox("Do U Want To Delete?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        OpType = "Delete"
                        DeleteData()
                    End If
                Case "Print"
                    MasterPrint()
                Case "Exit"
                    Me.Close()
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Fetches SizeId, Sizes and SizeSlNo through the service's ExecuteQuery, turns the returned
    ''' XML into a DataSet with GetDataSet and hands it to Load_Grid.
    ''' </summary>
    Private Sub Retrieve()
        DT = New DataTable("tbldel")
        DT.Columns.Add("HolidayId", Type.GetType("System.Int32"))
        Dim dsQc As New DataSet
        Dim strXmlCust, strCust As String
        Dim z As New WovenServ.WovenService
        strCust = "Select SizeId,Sizes,SizeSlNo from tblSizeMst Order by SizeSlNo"
        strXmlCust = z.ExecuteQuery(strCust).OuterXml
        dsQc = GetDataSet(strXmlCust, "")
        Load_Grid(dsQc)
    End Sub

    ''' <summary>
    ''' A result with no tables clears the grid. Otherwise the grid gets one row per record, with a
    ''' minimum of ten. For example, 3 sizes give 10 rows with rows 4–10 blank, and 14 sizes give 14
    ''' rows. Column 1's CellTag is not set here.
    ''' </summary>
    Private Sub Load_Grid(ByVal WoDs As DataSet)
        Dim l As Long
        Dim DR As DataRow
        If WoDs.Tables.Count = 0 Then
            ClearGrid()
        Else
            grddetails.MaxRows = WoDs.Tables(0).Rows.Count
            If grddetails.MaxRows < 10 Then
                grddetails.MaxRows = 10
            End If

            For l = 0 To WoDs.Tables(0).Rows.Count - 1
                DR = WoDs.Tables(0).Rows(l)
                grddetails.Row = l + 1

                grddetails.Col = 1
                grddetails.Text = Val(DR("SizeSlNo"))
                ' Column 1 keeps its value for DblClick but is hidden by giving it zero width.
                grddetails.ColWidth(1) = 0
                grddetails.Col = 2
                grddetails.Text = Trim(DR("Sizes"))
                ' SizeId travels in the size cell's tag, and both DblClick and the reorder save
                ' read it from there.
                grddetails.CellTag = Val(DR("SizeId"))
                DR = Nothing
            Next
        End If

    End Sub
    ''' <summary>
    ''' Copies every non-blank size into a one-column table, then counts matches for each grid row
    ''' with DataTable.Select. The first value matched more than once stops the check with a message
    ''' and focus on that row. For example, "S","M","S" fails at row 1. The function returns False
    ''' on a duplicate and also when no size is entered at all.
    ''' </summary>
    Private Function GridValid() As Boolean

        Dim i As Integer
        Dim dt As New DataTable
        Dim DtRow As DataRow
        Dim DR() As DataRow
        Dim DcDetails As DataColumn

        DcDetails = New DataColumn
        With DcDetails

            .ColumnName = "Size"
            .DataType = System.Type.GetType("System.String")
            .DefaultValue = ""

        End With
        dt.Columns.Add(DcDetails)

        With grddetails

            For i = 1 To .MaxRows

                DtRow = dt.NewRow

                .Row = i
                .Col = COLSIZE

                If Not .Text.Trim.Length = 0 Then


                    DtRow(0) = .Text.Trim
                    dt.Rows.Add(DtRow)

                End If


            Next
            If dt.Rows.Count = 0 Then
                Exit Function

            Else
                rcount = 0
                With grddetails
                    For rcount = 1 To .MaxRows
                        .Row = rcount
                        .Col = COLSIZE
                        DR = dt.Select("Size='" & Trim(.Text) & "'")
                        If DR.Length > 1 Then
                            MsgBox("Duplications Are Not Allowed", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                            .Action = FPSpreadADO.ActionConstants.ActionActiveCell
                            .SetActiveCell(COLSIZE, rcount)
                            grddetails.Focus()
                            Exit Function
                        End If

                    Next
                End With
            End If


        End With


        Return True


    End Function
#Region "BoolChkStatus"
    ''' <summary>
    ''' Grows the grid by one row, then inserts a blank row below the active one and moves to it.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click

        With grddetails
            .MaxRows = .MaxRows + 1
            .InsertRows(grddetails.ActiveRow + 1, 1)
            .SetActiveCell(1, .ActiveRow + 1)
            grddetails.Focus()
        End With
    End Sub
    ''' <summary>
    ''' Passes the active row to Delete_Row, then shrinks MaxRows by one and moves to the size cell
    ''' of the last row.
    ''' </summary>
    Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColorSub.Click

        grddetails.Row = grddetails.ActiveRow
        grddetails.Col = 2
        With grddetails
            Delete_Row(.ActiveRow, grddetails, 1)
            .MaxRows = .MaxRows - 1
            .SetActiveCell(COLSIZE, .MaxRows)
            grddetails.Focus()
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Attaches the table built by Retrieve to DsDel, sends its XML to PayHolidayDelete and shows
    ''' any non-blank reply as an error. The Finally block detaches the table, because a DataTable
    ''' can belong to only one DataSet at a time.
    ''' </summary>
    Private Sub delete()
        Dim msg As String
        DsDel.Tables.Add(DT)
        Try
            Dim tms As New WovenServ.WovenService
            msg = tms.PayHolidayDelete(GetXMLDoc(DsDel))
            tms = Nothing
            If Len(Trim(msg)) <> 0 Then
                MsgBox(msg, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        Finally
            DsDel.Tables.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1→0, F3→1, F5→3, F9→4, F6→5, F8→6 and F2→8.
    ''' A key acts only if its button is visible, and the button's Tag, not the key, decides the
    ''' action in tbrGeneral_ButtonClick.
    ''' </summary>
    Private Sub FrmHolidayMst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.F1 Then ' New
            Dim Esc As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, Esc)
        End If
        If e.KeyCode = Keys.F3 Then ' Edit
            Dim Esc As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, Esc)
        End If
        If e.KeyCode = Keys.F5 Then ' Save
            Dim Esc As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(3))
            If tbrGeneral.Buttons(3).Visible = True Then tbrGeneral_ButtonClick(sender, Esc)
        End If
        If e.KeyCode = Keys.F6 Then ' Delete
            Dim Esc As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, Esc)
        End If
        If e.KeyCode = Keys.F8 Then ' Print
            Dim Esc As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(6))
            If tbrGeneral.Buttons(6).Visible = True Then tbrGeneral_ButtonClick(sender, Esc)
        End If
        If e.KeyCode = Keys.F9 Then ' Cancel
            Dim Esc As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(sender, Esc)
        End If
        If e.KeyCode = Keys.F2 Then ' Search
            Dim Esc As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then tbrGeneral_ButtonClick(sender, Esc)
        End If
    End Sub

    ''' <summary>
    ''' Builds an HTML table of all sizes in SizeSlNo order and writes it to Report.html under the
    ''' common application-data folder, then opens that file in a new frmReports window. When the
    ''' query yields no tables, it shows a message and deletes any earlier report file instead.
    ''' </summary>
    Private Sub MasterPrint()
        Dim i As Long
        Dim strReport As String = ""
        Dim strFilter As String = ""
        Dim strHeader As String = ""
        Dim strData As String = ""
        Dim strCriteria As String = ""
        Dim strTemplate As String = ""
        Dim doc As New System.Xml.XmlDocument
        Dim strXml As String
        Dim co As WovenServ.WovenService
        co = New WovenServ.WovenService

        Dim ds As New DataSet
        Cursor = Cursors.WaitCursor

        Dim strXmlTest As String
        Try

            Dim strSize As String = ""

            strSize = "Select Sizes from tblSizeMst Order by SizeSlNo"
            strXmlTest = co.ExecuteQuery(strSize).OuterXml
            strHeader = "<Html><Body><H4 Align=Center > <Font Face=Verdana>Size Master</Font> <br></H4><TABLE border=1 Align=Center cellspacing = 0 Width  =  335>  " & strHeader
            Dim doc5 As New System.Xml.XmlDocument
            doc5.LoadXml(strXmlTest)
            ds = cnvtToDs(doc5)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try
        ' The dataset parsed just above is replaced by this GetDataSet result, which is what the
        ' report loop reads.
        strCriteria = CreateFileName("MasterReport")
        ds = GetDataSet(strXmlTest, strCriteria)
        Cursor = Cursors.Default
        Try

            If ds.Tables.Count <> 0 Then

                Dim DRMain As DataRow
                DRMain = ds.Tables(0).Rows(0)

                strHeader = strHeader & "<TR><TD Width = 50 Align =  Center > <Font Face=Verdana size=1>  S.No </FONT> </TD> "

                strHeader = strHeader & "<TD Width = 250 Align =  Center> <Font Face=Verdana size=1 Color=Black> Sizes </FONT> </TD>"

                For i = 0 To ds.Tables(0).Rows.Count - 1
                    Dim DR As DataRow
                    DR = ds.Tables(0).Rows(i)

                    ' The S.No column is the row position plus one (1, 2, 3 …), not the stored
                    ' SizeSlNo.
                    strData = strData & "<TR><TD align  = center><Font Face=Verdana size=1 Color=Black>" & Val(i) + 1 & "&nbsp;</FONT> </TD>"

                    strData = strData & " <TD Align=Left ><Font Face=Verdana size=1 Color=Black>" & Trim(DR("Sizes")) & "&nbsp;</FONT> </TD>"
                    DR = Nothing

                Next
                strData = strData & " </Table><P></P>"
                DRMain = Nothing
            Else
                MsgBox("Records Not found", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then Kill(Application.CommonAppDataPath & "\Report.html")
                Exit Sub
            End If

            strHeader = strHeader & strData

            strHeader = strHeader & "  </Body></Html>"

            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
            ' FileMode.Create makes a new file each time, and the StreamWriter writes the whole
            ' page in one call before both streams are closed.
            Dim fs As New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            Dim sw As New System.IO.StreamWriter(fs)
            sw.Write(strHeader)
            sw.Close()
            fs.Close()
            Dim FrmReps As New frmReports
            FrmReps.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            FrmReps.Show()
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try
        Exit Sub

    End Sub

#Region "Grid at BoolChkStatus"
    ''' <summary>
    ''' Only clicks on column 3 (up) or column 4 (down) change anything in Moverow.
    ''' </summary>
    Private Sub grddetails_ButtonClicked(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles grddetails.ButtonClicked
        Moverow(e.col, e.row)
    End Sub
    ''' <summary>
    ''' Swaps the clicked row with the row above it (column 3, not row 1) or below it (column 4, not
    ''' the last row). It exchanges column 1's CellTag and column 2's text and tag. Column 1's text
    ''' stays in place, so the visible serial numbers follow the position. For example, clicking up
    ''' on row 2 "M" moves "M" and its SizeId to row 1.
    ''' </summary>
    Public Sub Moverow(ByVal lngCol As Integer, ByVal lngRow As Integer)
        Dim strcurRowtag, strcurRowLogin, preRowtag, preTxtLogin, PreCellTag As String
        Dim CurRowTAg, curRowLogin, preRowID, currRowID As Integer

        strcurRowLogin = "0"  'Not Used
        strcurRowtag = "0"

        With grddetails

            .Row = lngRow
            .Col = 1


            currRowID = Val(.CellTag)

            'Current Column Text
            .Col = 2
            preTxtLogin = Trim(.Text)
            curRowLogin = Val(.CellTag)


            If lngCol = 3 And lngRow > 1 Then

                .Row = lngRow - 1
                .Col = 1
                preRowID = Val(.CellTag)


                ' The neighbour's column 1 tag has already been kept in preRowID, so it can be
                ' overwritten now. It is restored onto the clicked row further down.
                .CellTag = currRowID

                .Row = lngRow - 1
                .Col = 2
                preRowtag = Trim(.Text)
                CurRowTAg = Val(.CellTag)

                ' The neighbour's text and tag were read into preRowtag and CurRowTAg first, so
                ' overwriting them here loses nothing.
                .Text = preTxtLogin
                .CellTag = curRowLogin

                .Row = lngRow
                .Col = 1
                .CellTag = preRowID

                .Col = 2
                .Text = preRowtag
                .CellTag = CurRowTAg

                BoolChkStatus = True

            ElseIf lngCol = 4 And lngRow < .MaxRows Then

                .Row = lngRow + 1
                .Col = 1
                preRowID = Val(.CellTag)

                .CellTag = currRowID

                .Row = lngRow + 1
                .Col = 2
                preRowtag = Trim(.Text)
                CurRowTAg = Val(.CellTag)


                .Text = preTxtLogin
                .CellTag = curRowLogin

                .Row = lngRow
                .Col = 1
                .CellTag = preRowID

                .Col = 2
                .Text = preRowtag
                .CellTag = CurRowTAg

                BoolChkStatus = True
            End If

        End With


    End Sub
#End Region


    ''' <summary>
    ''' Selects the active row for Save and DeleteData. The size text goes into txtSize, its SizeId
    ''' into txtSize.Tag and the serial number from column 1 into lblSize.Tag. Double-clicking a
    ''' blank row leaves the tag at 0, which Save treats as new.
    ''' </summary>
    Private Sub grddetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles grddetails.DblClick
        With grddetails
            If .ActiveRow > 0 Then
                .Row = .ActiveRow
                .Col = 2
                txtSize.Text = Trim(.Text)
                txtSize.Tag = Val(.CellTag)
                .Col = 1
                lblSize.Tag = Val(.Text)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Fills the shared History_* values with form id 21, the current size and OpType, and calls
    ''' SaveHistory. The track-change note is trimmed and cut to 200 characters. It must run before
    ''' Init, which clears the size, OpType and the note.
    ''' </summary>
    Private Sub HistorySave()
        History_Form_Id = 21
        History_Transaction_Comments = "Size : " & Trim(txtSize.Text)
        History_Transaction_Type = OpType
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    ''' <summary>
    ''' Init resets this tag to "", so a note applies only to the next save or delete. Cancelling
    ''' the InputBox stores an empty string.
    ''' </summary>
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub
End Class
