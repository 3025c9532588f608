' Records a pre-production meeting sheet for an order: the user picks a buyer, an IPO, a work
' order and a factory through search dialogs, then ticks and rates a grid of tasks. Each picker
' writes the chosen id into the control's Tag, and a Tag of 0 means nothing is chosen yet;
' clearing the text resets the Tag. Picking an IPO either loads the task master list (new sheet)
' or the saved sheet through RetrieveDetails, which also fills the form-level HTMLDS dataset. The
' toolbar sets OpType, and Save turns the grid and header into two XML documents that go to a
' stored procedure. HTMLPrint builds an HTML report from HTMLDS and opens it in a browser form.
Imports crystaldecisions.crystalreports.engine
Public Class frmPPMsheet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public OpType As String
    ''' <summary>
    ''' Only set by RetrieveDetails, to the number of task rows it loaded.
    ''' </summary>
    Dim RowCount As Integer
    ''' <summary>
    ''' Grid columns: tick box (1 means selected), task description (CellTag holds PPId), status
    ''' combo, done-on date, and comments (CellTag holds the master Slno).
    ''' </summary>
    Const COLSEL = 1
    Const COLDESC = 2
    Const COLSTATUS = 3
    Const COLON = 4
    Const COLCOMMENTS = 5
    Dim TranId As Integer
    ''' <summary>
    ''' Dates go to the server as strings in this month/day/year pattern.
    ''' </summary>
    Dim sqlDateFormat As String = "MM/dd/yyyy"
    ''' <summary>
    ''' Table 0 holds the header row and table 1 the task rows, as returned by RetrieveDetails.
    ''' HTMLPrint, PageHeader, GetPPStatus and GetDescType all read this field, so printing works on
    ''' the record last retrieved.
    ''' </summary>
    Dim HTMLDS As DataSet = New DataSet

    ''' <summary>
    ''' Opens the buyer search only while no buyer id is held in the Tag. Typing over the text
    ''' clears the Tag through txtBuyer_KeyUp, which makes the search open again.
    ''' </summary>
    Private Sub BuyerHelp()
        'Help for 'Buyer'
        If Val(txtBuyer.Tag) <> 0 Then Exit Sub
        Dim objSearch As New clsGblSearch
        Dim typBuyer As New clsGblSearch.BuyerType

        ' The trimmed text is passed as the starting search value.
        typBuyer = objSearch.BuyerHelp(Trim(txtBuyer.Text), True, 0)

        If typBuyer.Ret Then
            txtBuyer.Text = Trim(typBuyer.Buyer)
            txtBuyer.Tag = Val(typBuyer.BuyerId)
            ' Focus moves on to the IPO box only when it can be edited.
            If Not txtIpoNo.ReadOnly Then txtIpoNo.Focus()
        Else
            txtBuyer.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Looks up an IPO, limited to the chosen buyer if there is one. In New mode it lists only IPOs
    ''' whose PPMFlag is 'N', and otherwise only those flagged 'Y'. The choice fills the order
    ''' fields, then loads the task grid in one of two ways.
    ''' </summary>
    Private Sub IpoNumberHelp()
        'Help for 'Ipo Numbers'
        If Val(txtIpoNo.Tag) <> 0 Then Exit Sub

        Dim objHelp As New clsGblSearch
        Dim typIpoNumber As New clsGblSearch.IPONO
        Dim strSql As String
        strSql = ""
        ' Each filter fragment starts with " and " so the fragments can be joined one after
        ' another into a single condition string.
        If txtBuyer.Tag <> 0 Then strSql = " and BuyerId = " & txtBuyer.Tag.ToString
        If OpType = "New" Then strSql = strSql & " and PPMFlag = 'N'" Else strSql = strSql & " and PPMFlag = 'Y'"
        typIpoNumber = objHelp.IPOHelp(Trim(txtIpoNo.Text), strSql, True, False, False, 1)

        If typIpoNumber.Ret Then
            txtBuyer.Text = Trim(typIpoNumber.Buyer)
            txtBuyer.Tag = Val(typIpoNumber.BuyerID)
            ' The order id goes into txtOrderNo.Tag. Save reads it as OrderId, and
            ' RepIpoNumberHelp checks it to see whether an IPO has been picked.
            txtIpoNo.Text = Val(typIpoNumber.Ipono).ToString
            txtOrderNo.Text = Trim(typIpoNumber.OrderNo.ToString)
            txtOrderNo.Tag = Val(typIpoNumber.Orderid)
            txtStyle.Text = typIpoNumber.Style & "/" & typIpoNumber.Article
            txtGarment.Text = typIpoNumber.Garment
            txtGarment.Tag = typIpoNumber.GarmentId
            txtOrdQty.Text = Val(typIpoNumber.Qty).ToString
            dtpShipDt.Text = Trim(typIpoNumber.ShipDt)
            ' New mode unlocks the grid and fills it from the task master. Other modes load the
            ' saved sheet for this order, lock the grid and set the toolbar for edit or delete.
            If OpType = "New" Then
                BlockGrid(grddetails, False)
                LoadMaster()
            Else
                RetrieveDetails(Val(txtOrderNo.Tag))
                BlockGrid(grddetails, True)
                ToolbarWhenEditOrDelete(tbrGeneral)
            End If
            txtWoNo.Focus()
        Else
            txtIpoNo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Copies the task list from another IPO that already has a sheet (PPMFlag 'Y') into a new
    ''' sheet. It runs only in New mode, after the main IPO has been picked and while no repeat IPO
    ''' number is entered.
    ''' </summary>
    Private Sub RepIpoNumberHelp()
        'Help for 'Ipo Numbers'
        If OpType <> "New" Then Exit Sub
        Dim objHelp As New clsGblSearch
        Dim typIpoNumber As New clsGblSearch.IPONO
        Dim strSql As String
        If Val(txtOrderNo.Tag) = 0 Then
            MsgBox("Please Select the Ipono", MsgBoxStyle.Critical, Me.Text)
            txtIpoNo.Focus()
            Exit Sub
        End If
        If Val(txtrepipono.Text) <> 0 Then Exit Sub
        strSql = ""
        If txtBuyer.Tag <> 0 Then strSql = " and BuyerId = " & txtBuyer.Tag.ToString
        If OpType = "New" Then strSql = strSql & " and PPMFlag = 'Y'"
        typIpoNumber = objHelp.IPOHelp(Trim(txtrepipono.Text), strSql, True, False, False, 1)

        If typIpoNumber.Ret Then
            txtrepipono.Text = Val(typIpoNumber.Ipono)
            txtrepipono.Tag = Val(typIpoNumber.Orderid)
            If OpType = "New" Then
                ' Because OpType is "New", RetrieveDetails fills only the tick and description
                ' columns. The header fields it sets (TranId, remarks, work order, factory) still
                ' come from the other order's record.
                RetrieveDetails(Val(txtrepipono.Tag))
            End If
            txtWoNo.Focus()
        Else
            txtrepipono.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Fills the grid from tblppmst ordered by slno. Each row is ticked and gets status index 2,
    ''' which GetTypeTag saves as "O". The task's PPId goes into the description cell's tag and its
    ''' Slno into the comments cell's tag.
    ''' </summary>
    Private Function LoadMaster()
        Dim ws As New WovenServ.WovenService
        ' This local dataset hides the HTMLDS field, so the data loaded here is not the data
        ' HTMLPrint reads.
        Dim HTMLDS As New DataSet
        Dim strSql As String
        Dim lngActiveRow As Integer

        strSql = " select * from tblppmst order by slno "
        HTMLDS = modCommon.GetDataSet(ws.ExecuteQuery(strSql).OuterXml, "")
        ' The grid is sized to the row count first, so that each data row i (0-based) can be
        ' written to grid row i+1.
        grddetails.MaxRows = HTMLDS.Tables(0).Rows.Count
        With grddetails

            For lngActiveRow = 1 To HTMLDS.Tables(0).Rows.Count
                .Row = lngActiveRow
                .Col = 1
                .Text = 1

                .Col = 2
                .Text = HTMLDS.Tables(0).Rows(lngActiveRow - 1).Item("PPDesc")
                .CellTag = Val(HTMLDS.Tables(0).Rows(lngActiveRow - 1).Item("PPId"))

                .Col = 3
                .TypeComboBoxCurSel = 2

                .Col = 5
                .CellTag = Val(HTMLDS.Tables(0).Rows(lngActiveRow - 1).Item("Slno"))

            Next lngActiveRow

        End With
    End Function

    ''' <summary>
    ''' Calls the procedure SH_PPMTranRet for one order id. The result must hold a header table (0)
    ''' and a task table (1). Task rows always set the tick and description columns; status, date
    ''' and comments are filled only outside New mode. Header values go into TranId, the remarks
    ''' boxes, the work order and the factory.
    ''' </summary>
    Private Function RetrieveDetails(ByVal OrderId As Integer)
        Dim ws As New WovenServ.WovenService
        Dim pm As New WovenServ.SqlParameter
        Dim doc As New System.Xml.XmlDocument
        Dim lngActiveRow As Integer
        With pm
            .ParameterName = "@OrderID"
            .DbType = WovenServ.DbType.Int64
            .Value = Val(OrderId)
        End With
        doc.LoadXml(ws.FillDatasetFromProcedure("SH_PPMTranRet", New WovenServ.SqlParameter() {pm}).OuterXml)
        HTMLDS = cnvtToDs(doc)

        ' With fewer than two tables, the grid and header fields stay as they were and HTMLDS
        ' keeps the partial result.
        If HTMLDS.Tables.Count < 2 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If

        RowCount = HTMLDS.Tables(1).Rows.Count
        grddetails.MaxRows = RowCount

        With grddetails
            For lngActiveRow = 1 To HTMLDS.Tables(1).Rows.Count
                .Col = 1
                .Row = lngActiveRow
                .Text = 1
                .Col = 2
                .Text = HTMLDS.Tables(1).Rows(lngActiveRow - 1).Item("PPDesc")
                .CellTag = HTMLDS.Tables(1).Rows(lngActiveRow - 1).Item("PPId")
                If OpType <> "New" Then
                    .Col = 3
                    ' RetCombo maps the stored letter to the combo index. An unknown letter gives
                    ' -1, which leaves no status selected; ValidToSave then rejects that row.
                    .TypeComboBoxCurSel = RetCombo(HTMLDS.Tables(1).Rows(lngActiveRow - 1).Item("PPStatus"))

                    .Col = 4
                    Dim tmpDate As Date = CDate(HTMLDS.Tables(1).Rows(lngActiveRow - 1).Item("PPOnDate"))
                    ' A stored placeholder date stands for "not done", so the date cell is left
                    ' blank. LoadUserDetailValues writes the same placeholder back for blank
                    ' cells.
                    If tmpDate.ToShortDateString <> "01/01/1900" Then
                        .Text = CDate(HTMLDS.Tables(1).Rows(lngActiveRow - 1).Item("PPOnDate")).ToShortDateString
                    Else
                        .Text = ""
                    End If
                    .Col = 5
                    .Text = Trim(HTMLDS.Tables(1).Rows(lngActiveRow - 1).Item("Comments"))
                    ' The Slno is kept in the comments cell's tag, although LoadUserDetailValues
                    ' saves the grid row number as Slno.
                    .CellTag = Val(HTMLDS.Tables(1).Rows(lngActiveRow - 1).Item("Slno"))
                End If
            Next lngActiveRow
        End With
        '--Master table
        TranId = Val(HTMLDS.Tables(0).Rows(0).Item("TranId"))
        rtfRemarks1.Text = Trim(HTMLDS.Tables(0).Rows(0).Item("Remarks1"))
        rtfRemarks2.Text = Trim(HTMLDS.Tables(0).Rows(0).Item("Remarks2"))
        If Val(HTMLDS.Tables(0).Rows(0).Item("Wono")) <> 0 Then
            txtWoNo.Text = (HTMLDS.Tables(0).Rows(0).Item("Wono"))
            dtpWoDate.Text = Trim(HTMLDS.Tables(0).Rows(0).Item("WoDate"))
        End If
        If Val(HTMLDS.Tables(0).Rows(0).Item("UnitId")) <> 0 Then
            txtFactory.Text = Trim(HTMLDS.Tables(0).Rows(0).Item("Unit"))
            txtFactory.Tag = Val(HTMLDS.Tables(0).Rows(0).Item("UnitId"))
        End If

    End Function
    ''' <summary>
    ''' Converts a stored status letter to a combo index, the reverse of GetTypeTag: "Y" gives 0,
    ''' "N" gives 1, "O" gives 2, and anything else gives -1 (no selection).
    ''' </summary>
    Private Function RetCombo(ByVal CH As String) As Integer
        Select Case CH
            Case "Y"
                Return 0
            Case "N"
                Return 1
            Case "O"
                Return 2
            Case Else
                Return -1
        End Select
    End Function
    ''' <summary>
    ''' Looks up a work order, limited to the chosen buyer and to the IPO number when one is typed.
    ''' The choice fills the work order date, factory and delivery date. This method never sets
    ''' txtWoNo.Tag, so the early exit depends on the Tag being set elsewhere.
    ''' </summary>
    Private Sub WoNoHelp()
        'Help for 'Wono'
        If Val(txtWoNo.Tag) <> 0 Then Exit Sub
        Dim objSearch As New clsGblSearch
        Dim typWoType As New clsGblSearch.WOTYPE
        Dim strSql As String
        strSql = ""
        If txtBuyer.Tag <> 0 Then strSql = " and BuyerId = " & txtBuyer.Tag.ToString
        If txtIpoNo.Text.Length > 0 Then strSql = strSql & " and IpoNo = " & Val(txtIpoNo.Text).ToString
        typWoType = objSearch.WOHelp(Trim(txtWoNo.Text), strSql, True, False, False)

        If typWoType.Ret Then
            txtWoNo.Text = typWoType.WONO.ToString
            dtpWoDate.Text = Trim(typWoType.WODate)
            txtFactory.Text = typWoType.Unit
            txtFactory.Tag = typWoType.UnitId
            dtpDelvDt.Text = Trim(typWoType.DelDt)
            txtFactory.Focus()
        Else
            txtWoNo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resets the form to its starting state: fields cleared, toolbar in load mode, focus on the
    ''' buyer.
    ''' </summary>
    Private Sub InIt()
        Clear()
        ToolbarWhenLoad(tbrGeneral)
        txtBuyer.Focus()
    End Sub
    ''' <summary>
    ''' Clears the buyer, IPO, work order, factory and remarks, and sets their id Tags to 0. The
    ''' IPO, style, garment and date boxes are cleared through txtIpoNo_TextChanged when the IPO
    ''' text becomes empty.
    ''' </summary>
    Private Sub Clear()
        txtBuyer.Text = ""
        txtBuyer.Tag = 0
        txtIpoNo.Text = ""
        txtWoNo.Text = ""
        txtFactory.Text = ""
        txtFactory.Tag = 0
        rtfRemarks1.Text = ""
        rtfRemarks2.Text = ""
        txtOrderNo.Tag = 0
        ClearGrid()
    End Sub
    ''' <summary>
    ''' Shrinking to zero rows before growing back to 14 leaves 14 rows that hold none of the
    ''' previous entries.
    ''' </summary>
    Private Function ClearGrid()

        grddetails.MaxRows = 0
        grddetails.MaxRows = 14
    End Function
    ''' <summary>
    ''' Task picker for one grid row. It leaves out tasks whose PPId is already in the grid. When
    ''' the pick is made on the last row, one row is added, so the grid always ends with an empty
    ''' row.
    ''' </summary>
    Private Function PPMHelp(ByVal lngActiveRow As Long)

        Dim objHelp As New clsGblSearch
        Dim typPPM As New clsGblSearch.PPMType
        Dim strText As String

        ' Strppid returns a comma list such as "5,9". With no tasks in the grid it returns "''",
        ' so the condition becomes PPId not in ('').
        strText = "and PPId not in (" & Strppid() & ")"
        typPPM = objHelp.PPMHelp("", strText, False)

        With grddetails
            If typPPM.Ret Then
                .Row = lngActiveRow
                .Col = 2
                .Text = Trim(typPPM.PPDesc)
                .CellTag = Val(typPPM.PPId)
                If .ActiveRow = .MaxRows Then .MaxRows = .MaxRows + 1
            End If
        End With
    End Function
    ''' <summary>
    ''' Collects the non-zero PPIds from the description tags of rows 0 through MaxRows, joined by
    ''' commas without a trailing comma. For example, tags 5, 0 and 9 give "5,9".
    ''' </summary>
    Function Strppid()
        Dim lngII As Integer
        Dim strIds As String
        Dim strLen As Integer
        With grddetails

            For lngII = 0 To .MaxRows
                .Row = lngII
                .Col = 2
                If Val(.CellTag) <> 0 Then
                    strIds = strIds & Val(.CellTag) & ","
                End If
            Next lngII
            If Trim(strIds) <> "" Then
                ' Dropping the final character removes the trailing comma. strIds only ever grows
                ' by appending, so trimming does not change its length.
                strLen = Len(strIds) - 1
                Strppid = Mid(Trim(strIds), 1, strLen)
                Strppid = (Strppid)
            Else
                Strppid = "''"
            End If
        End With
    End Function
    ''' <summary>
    ''' Picks a production unit from the accounts whose AccType is U or S. It opens only while no
    ''' factory id is held in the Tag.
    ''' </summary>
    Private Sub FactoryHelp()
        'Help for Factory types
        Dim strSql As String
        If Val(txtFactory.Tag) <> 0 Then Exit Sub
        strSql = ""
        Dim ObjHelp As New clsGblSearch
        Dim typTmp As New clsGblSearch.FactoryType

        strSql = strSql & " and AccType in ('U','S') "

        typTmp = ObjHelp.FactoryUnit(strSql, "Production Unit Help", Trim(txtFactory.Text))

        If typTmp.Ret Then
            txtFactory.Text = Trim(typTmp.AccName)
            txtFactory.Tag = Val(typTmp.AccId)
        End If
    End Sub
    Private Sub lblBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        BuyerHelp()
    End Sub

    Private Sub lblIpoNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIpoNo.Click
        IpoNumberHelp()
    End Sub

    Private Sub lblWoNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWoNo.Click
        WoNoHelp()
    End Sub

    ''' <summary>
    ''' Enter and F2 both open the search, the same as clicking the label.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then BuyerHelp()
    End Sub

    Private Sub txtIpoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then IpoNumberHelp()
    End Sub

    Private Sub txtWoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWoNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then WoNoHelp()
    End Sub

    ''' <summary>
    ''' Once the box is empty, the stale buyer id is dropped, so BuyerHelp will search again and the
    ''' IPO and work order filters stop using it.
    ''' </summary>
    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If txtBuyer.Text.Length = 0 Then txtBuyer.Tag = 0
    End Sub

    Private Sub lblFactory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFactory.Click
        FactoryHelp()
    End Sub

    Private Sub txtFactory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFactory.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then FactoryHelp()
    End Sub

    Private Sub txtFactory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFactory.KeyUp
        If txtFactory.Text.Length = 0 Then txtFactory.Tag = 0
    End Sub

    ''' <summary>
    ''' Emptying the IPO clears everything that depends on it: the repeat IPO, order, style,
    ''' garment, quantity, buyer, ship date, remarks and the grid. This puts a new IPO pick back to
    ''' a clean state.
    ''' </summary>
    Private Sub txtIpoNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpoNo.TextChanged
        If txtIpoNo.Text.Length = 0 Then
            txtIpoNo.Tag = 0
            txtrepipono.Text = ""
            txtrepipono.Tag = 0
            txtOrderNo.Text = ""
            txtOrderNo.Tag = 0
            txtStyle.Text = ""
            txtGarment.Text = ""
            txtOrdQty.Text = ""
            txtBuyer.Text = ""
            txtBuyer.Tag = 0
            dtpShipDt.Text = Today.ToShortDateString
            rtfRemarks1.Text = ""
            rtfRemarks2.Text = ""
            ClearGrid()
        End If
    End Sub

    ''' <summary>
    ''' Emptying the work order clears the factory and resets the work order and delivery dates to
    ''' today.
    ''' </summary>
    Private Sub txtWoNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWoNo.TextChanged
        If txtWoNo.Text.Length = 0 Then
            txtWoNo.Tag = 0
            dtpWoDate.Text = Today.ToShortDateString
            txtFactory.Text = ""
            txtFactory.Tag = 0
            dtpDelvDt.Text = Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Handles the toolbar, with buttons identified by their Tag text. Save and Delete
    ''' re-initialise the form only when Save reports success. Any exception is shown in a message
    ''' box. GenrForTblr runs after every case that does not exit early, including the Save and
    ''' Delete cases that return before it on failure.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Try
            Select Case e.Button.Tag
                Case "Add"
                    OpType = "New"
                    Clear()

                Case "Edit"
                    OpType = "Edit"
                    ' Edit only unlocks the grid. The record must already be loaded through the
                    ' IPO search for Save to have data and a TranId.
                    BlockGrid(grddetails, False)

                Case "Delete"
                    If MsgBox("Are you sure to delete this record?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                    OpType = "Delete"
                    ' Save sends the current grid and header with @Mode "Delete". Validation is
                    ' skipped in this mode.
                    If Not Save() Then Exit Sub
                    Call InIt()

                Case "Mode"
                    If MsgBox("Do you want to cancel?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        txtBuyer.Focus()
                        Exit Sub
                    End If
                    OpType = "Mode"
                    BlockGrid(grddetails, False)
                    ' Cancel sets OpType to "Mode" and then resets the form. Afterwards, Add and
                    ' Delete row do nothing until a new mode is chosen.
                    Call InIt()

                Case "Save"
                    If Not Save() Then Exit Sub
                    Call InIt()
                    ' OpType is cleared only after a successful save.
                    OpType = ""

                Case "Search"
                    IpoNumberHelp()

                Case "Print"
                    Call HTMLPrint()

            End Select
            GenrForTblr(e, tbrGeneral, Me)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub frmPPMsheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InIt()
    End Sub

    ''' <summary>
    ''' Key codes 13 and 113 are Enter and F2. The task picker opens only in the description column
    ''' and only when that cell holds no PPId yet.
    ''' </summary>
    Private Sub grddetails_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles grddetails.KeyDownEvent
        If e.keyCode = 13 Or e.keyCode = 113 Then 'enter
            With grddetails
                .Col = .ActiveCol
                .Row = .ActiveRow
                If .ActiveCol = COLDESC And Val(.CellTag) = 0 Then PPMHelp(.ActiveRow)
            End With
        End If
    End Sub
    Public Function CreateHEADERTable() As DataTable
        Dim dt As New DataTable("tblppmmst")
        With dt
            .Columns.Add("OrderId", System.Type.GetType("System.Int32"))
            .Columns.Add("Wono", System.Type.GetType("System.Int32"))
            .Columns.Add("UnitId", System.Type.GetType("System.Int32"))
            .Columns.Add("ReMarks1", System.Type.GetType("System.String"))
            .Columns.Add("ReMarks2", System.Type.GetType("System.String"))
            If OpType = "New" Then .Columns.Add("TranDt", System.Type.GetType("System.String"))
        End With
        Return dt
    End Function
    Public Function CreateDetailTable() As DataTable
        Dim dt As New DataTable("tblppmtran")
        With dt
            .Columns.Add("TranId", System.Type.GetType("System.Int32"))
            .Columns.Add("PPId", System.Type.GetType("System.Int32"))
            .Columns.Add("PPStatus", System.Type.GetType("System.String"))
            .Columns.Add("PPOnDt", System.Type.GetType("System.String"))
            .Columns.Add("Comments", System.Type.GetType("System.String"))
            .Columns.Add("Slno", System.Type.GetType("System.Int32"))
        End With
        Return dt
    End Function
    ''' <summary>
    ''' Builds the single header row from the form. The lookup by "Remarks1" finds the "ReMarks1"
    ''' column because DataTable column lookup falls back to a case-insensitive match.
    ''' </summary>
    Private Sub LoadUserHeaderValues(ByRef dt As DataTable)
        Dim newrow As DataRow
        newrow = dt.NewRow
        newrow.Item("OrderId") = Val(txtOrderNo.Tag)
        newrow.Item("Wono") = Val(txtWoNo.Text)
        newrow.Item("UnitId") = Val(txtFactory.Tag)
        newrow.Item("Remarks1") = Trim(rtfRemarks1.Text)
        newrow.Item("Remarks2") = Trim(rtfRemarks2.Text)
        ' Today's date is written as a string in sqlDateFormat.
        If OpType = "New" Then newrow.Item("TranDt") = Format(CDate(Now.ToShortDateString), sqlDateFormat)
        dt.Rows.Add(newrow)

    End Sub
    ''' <summary>
    ''' Adds one detail row for each ticked row (column 1 equal to 1) and skips the rest. Slno is
    ''' the grid row number, so for example ticked rows 1, 3 and 4 are saved with Slno 1, 3 and 4.
    ''' </summary>
    Private Sub LoadUserDetailValues(ByRef dt As DataTable)

        Dim lngCurrentRow As Integer
        Dim newrow As DataRow
        With grddetails
            For lngCurrentRow = 1 To .MaxRows
                .Col = COLSEL
                .Row = lngCurrentRow
                If Val(.Text) <> 1 Then Continue For
                newrow = dt.NewRow
                ' New rows carry -33 as TranId, and edited rows carry the TranId loaded by
                ' RetrieveDetails.
                If OpType = "New" Then newrow.Item("TranId") = -33 Else newrow.Item("TranId") = Val(TranId)
                .Col = COLDESC
                newrow.Item("PPId") = Val(.CellTag)

                newrow.Item("PPStatus") = GetTypeTag(lngCurrentRow)
                .Col = COLON
                If Trim(.Text).Length <> 0 Then
                    newrow.Item("PPOnDt") = Format(CDate(.Text), sqlDateFormat)
                Else
                    ' A blank date is stored as the same placeholder date that RetrieveDetails
                    ' shows as blank.
                    newrow.Item("PPOnDt") = Format(CDate("01/01/1900"), sqlDateFormat)
                End If
                .Col = COLCOMMENTS
                newrow.Item("Comments") = Trim(.Text)
                newrow.Item("Slno") = lngCurrentRow
                dt.Rows.Add(newrow)
            Next lngCurrentRow

        End With
    End Sub
    ''' <summary>
    ''' Reads the status combo of a row and turns index 0 into "Y" and index 1 into "N". Every other
    ''' index, including -1 (nothing chosen), becomes "O".
    ''' </summary>
    Private Function GetTypeTag(ByVal Row As Integer) As Char
        With grddetails
            .Col = COLSTATUS
            .Row = Row
            Select Case .TypeComboBoxCurSel
                Case 0
                    Return "Y"
                Case 1
                    Return "N"
                Case Else
                    Return "O"
            End Select
        End With
    End Function
    ''' <summary>
    ''' Checks that the grid has rows and that each ticked row has a task and a status. It stops at
    ''' the first bad row, shows a message and focuses the grid. Unticked rows are not checked. At
    ''' least one ticked row is needed.
    ''' </summary>
    Private Function ValidToSave() As Boolean
        Dim strFieldSel As Boolean = False
        Dim lngCount As Integer = 0
        Dim lngActiveRow As Integer

        With grddetails
            If .MaxRows = 0 Then
                MsgBox("No Records to save", MsgBoxStyle.Information, Me.Text)
                Return False
            End If
            For lngActiveRow = 1 To .MaxRows
                .Col = COLSEL
                .Row = lngActiveRow
                If Val(.Text) <> 1 Then Continue For
                strFieldSel = True
                .Col = COLDESC
                If Val(.CellTag) = 0 Then
                    MsgBox("Specify PPM Description", MsgBoxStyle.Information, Me.Text)
                    ' Action 0 is set on the grid before focusing it, with the bad row and column
                    ' already selected through Row and Col.
                    .Action = 0
                    .Focus()
                    Return False
                End If
                .Col = COLSTATUS
                If .TypeComboBoxCurSel = -1 Then
                    MsgBox("Select Status field", MsgBoxStyle.Information, Me.Text)
                    .Action = 0
                    .Focus()
                    Return False
                End If
                lngCount = lngCount + 1
            Next lngActiveRow

            If lngCount = 0 Then
                MsgBox("No Records to save", MsgBoxStyle.Information, Me.Text)
                Return False
            End If
        End With
        If strFieldSel = False Then MsgBox("No Records Selected", MsgBoxStyle.Information, Me.Text)
        Return True
    End Function
    Private Function Save() As Boolean
        Dim strErr As String
        Dim dt As DataTable
        Dim dt1 As DataTable
        Dim ds As New DataSet("Root")
        Dim ds1 As New DataSet("Root")
        '--Validating the inputs given by the user
        If OpType = "New" Or OpType = "Edit" Then
            If Not ValidToSave() Then Return False
        End If
        '--Creating a wovenservice object
        Dim MyWoven As New WovenServ.WovenService
        '--Creating a dataset and add detail table to it
        dt = CreateDetailTable()
        LoadUserDetailValues(dt)
        ds.Tables.Add(dt)
        dt1 = CreateHEADERTable()
        LoadUserHeaderValues(dt1)
        ds1.Tables.Add(dt1)
        ' Both documents are also written to the user's local application data folder before the
        ' service call, replacing any earlier copies.
        ds.WriteXml(Application.LocalUserAppDataPath & "\tblppmtran.xml")
        ds1.WriteXml(Application.LocalUserAppDataPath & "\tblppmmst.xml")
        '--creating 4 WovenService SQL parameters.
        Try
            Dim PmHead As New WovenServ.SqlParameter
            Dim PmHead1 As New WovenServ.SqlParameter
            Dim PmTrans1 As New WovenServ.SqlParameter
            Dim PmTrans2 As New WovenServ.SqlParameter

            '--Adding the datasets as values to the parameters
            With PmHead
                .ParameterName = "@Headerdoc"
                .DbType = WovenServ.DbType.AnsiStringFixedLength
                ' GetXml puts the tables under the "Root" element given to each DataSet.
                .Value = ds1.GetXml
            End With
            With PmHead1
                .ParameterName = "@Detaildoc"
                .DbType = WovenServ.DbType.AnsiStringFixedLength
                .Value = ds.GetXml
            End With
            '--Adding the mode of operation and trand id as value to the parameters
            With PmTrans1
                .ParameterName = "@Mode"
                .DbType = WovenServ.DbType.AnsiStringFixedLength
                .Value = OpType
            End With

            With PmTrans2
                .ParameterName = "@TranId"
                .DbType = WovenServ.DbType.Double
                .Value = Val(TranId)
            End With

            '--Calling the method
            strErr = MyWoven.EcecuteProcedure("SH_SavePPMTran", New WovenServ.SqlParameter() {PmHead, PmHead1, PmTrans1, PmTrans2})
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' Exit Function here returns the default False, so the toolbar does not re-initialise
            ' the form.
            Exit Function
        End Try
        If strErr = "" Then
            If OpType = "New" Or OpType = "Edit" Then
                MsgBox("Record Saved!", MsgBoxStyle.Information, Me.Text)
                Return True
            ElseIf OpType = "Delete" Then
                MsgBox("Record Deleted!", MsgBoxStyle.Information, Me.Text)
                Return True
            Else
                Exit Function
            End If
        Else
            MsgBox(strErr, MsgBoxStyle.Critical, Me.Text)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Clearing the description text also clears its PPId, so the picker opens again on Enter and
    ''' Strppid no longer excludes that task.
    ''' </summary>
    Private Sub grddetails_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyUpEvent) Handles grddetails.KeyUpEvent
        With grddetails
            .Col = .ActiveCol
            .Row = .ActiveRow
            If .ActiveCol = COLDESC And Trim(.Text).Length = 0 Then .CellTag = 0
        End With

    End Sub

    ''' <summary>
    ''' Works only in New or Edit mode. It inserts an empty row below the active row, or adds the
    ''' first row to an empty grid.
    ''' </summary>
    Private Sub btnAddrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddrow.Click
        If OpType <> "Edit" And OpType <> "New" Then Exit Sub
        With grddetails
            If .ActiveRow > 0 Then
                .MaxRows = .MaxRows + 1
                .InsertRows(.ActiveRow + 1, 1)
            ElseIf .MaxRows = 0 Then
                .MaxRows = .MaxRows + 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rows can be removed only in Edit mode. In New mode the user unticks a row instead, since
    ''' LoadUserDetailValues skips unticked rows.
    ''' </summary>
    Private Sub btnDelRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelRow.Click
        If OpType = "Edit" Then
            With grddetails
                If .ActiveRow > 0 Then
                    .DeleteRows(.ActiveRow, 1)
                    .MaxRows = .MaxRows - 1
                End If
            End With
        ElseIf OpType = "New" Then
            MsgBox("This Row cannot be deleted.Uncheck and save to delete this row", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' Writes Report.html to the common application data folder and opens it in frmReports. Tasks
    ''' from HTMLDS table 1 are grouped under a heading whenever their type changes, and pages hold
    ''' 25 tasks. The remarks and the signature row follow the last task.
    ''' </summary>
    Private Sub HTMLPrint()

        Dim PageNo As Integer = 1
        ' RowNo starts at 2 and a new page begins once it passes 26, so each page holds 25 tasks.
        ' For example, task 26 starts page 2.
        Dim RowNo As Integer = 2
        Dim TypeDesCh As String

        Dim strHtml, strFont As String
        If Len(Dir(Application.CommonAppDataPath & "\Report.html", _
        FileAttribute.Normal)) Then Kill(Application.CommonAppDataPath & _
        "\Report.html")

        Dim Fs As System.IO.FileStream = Nothing
        Dim Sw As System.IO.StreamWriter = Nothing
        Try
            Fs = New System.IO.FileStream(Application.CommonAppDataPath & _
            "\Report.html", System.IO.FileMode.Create)

            Sw = New System.IO.StreamWriter(Fs)

            strFont = "<Font Face=Verdana size = 2>"

            strHtml = ""
            strHtml = strHtml & PageHeader(strFont, PageNo, True)
            ' The filler value matches no group name, so the first task on every page gets a group
            ' heading.
            TypeDesCh = "XXXXXXXXX"

            Dim Dr As DataRow
            Dim Count As Integer

            For Count = 0 To HTMLDS.Tables(1).Rows.Count - 1
                Dr = HTMLDS.Tables(1).Rows(Count)
                If RowNo > 26 Then
                    PageNo = PageNo + 1
                    RowNo = 2
                    strHtml = strHtml & "</table>"
                    strHtml = strHtml & "<P STYLE= page-break-after:always " & _
                    "align = right><Font Face=Verdana size = 1>Continued on " & _
                    "Next Page</font></p>"
                    strHtml = strHtml & PageHeader(strFont, PageNo)
                    TypeDesCh = "XXXXXXXXX"
                End If
                ' A heading row is written each time GetDescType changes from the previous task's
                ' group. An unknown type code returns Nothing, which prints an empty heading.
                If LCase(Trim(TypeDesCh)) <> LCase(Trim(GetDescType(Count))) Then
                    strHtml = strHtml & "<tr><td>&nbsp;</td><td colspan =2><B>" & _
                        strFont & GetDescType(Count) & "&nbsp;</B></td></tr>"
                End If
                ' Task numbers run on across pages, starting at 1, and GetPPStatus supplies the
                ' comments cell.
                strHtml = strHtml & "<tr><td>" & strFont & (Count + 1).ToString & _
                    "</td><td>" & strFont & HtmlText(Dr.Item("PPDesc")) & "</td><td>" & _
                    strFont & GetPPStatus(CStr(Count)) & "</td></tr>"
                TypeDesCh = GetDescType(Count)
                RowNo = RowNo + 1
            Next
            Dim rm As Integer = 1
            ' RowNo above 19 means more than 17 tasks on the last page. The remarks then start a
            ' new page, matching the extra page that PageHeader counts. For example, 20 tasks
            ' leave RowNo at 22, so the remarks move to page 2.
            If RowNo > 19 Then
                PageNo = PageNo + 1
                RowNo = 2
                strHtml = strHtml & "</table>"
                strHtml = strHtml & "<P STYLE= page-break-after:always " & _
                "align = right><Font Face=Verdana size = 1>Continued on " & _
                "Next Page</font></p>"
                strHtml = strHtml & PageHeader(strFont, PageNo)
                TypeDesCh = "XXXXXXXXX"
            End If
            If Trim(HTMLDS.Tables(0).Rows(0).Item("Remarks1")).Length > 0 Then
                strHtml = strHtml & "<tr><td>&nbsp;</td><td COLSPAN =2><B>" & strFont & _
                    "CRITICAL AREAS TO BE SPECIALLY TAKEN CARE DURING PRODUCTION" & _
                    "</B></TD></TR>"
                ' Remarks are numbered after the tasks. With 10 tasks, Remarks1 is item 11 and
                ' Remarks2 is item 12; if Remarks1 is empty, Remarks2 is item 11.
                strHtml = strHtml & "<tr><td>" & strFont & (HTMLDS.Tables(1).Rows.Count + rm).ToString & _
                   "</td><td colspan =2>" & strFont & HtmlText(HTMLDS.Tables(0).Rows(0).Item("Remarks1")) & "</td></tr>"
                strHtml = strHtml & BRSpan(3)
                rm = rm + 1
            End If
            If Trim(HTMLDS.Tables(0).Rows(0).Item("Remarks2")).Length > 0 Then
                strHtml = strHtml & "<tr><td>&nbsp;</td><td COLSPAN =2><B>" & strFont & _
                    "THINGS TO BE CLARIFIED/RE-CONFIRMED</B></TD></TR>"
                strHtml = strHtml & "<tr><td>" & strFont & (HTMLDS.Tables(1).Rows.Count + rm).ToString & _
                   "</td><td colspan =2>" & strFont & HtmlText(HTMLDS.Tables(0).Rows(0).Item("Remarks2")) & "</td></tr>"
                strHtml = strHtml & BRSpan(3)
            End If
            strHtml = strHtml & "</table><br>"
            strHtml = strHtml & "<table width = 675>"
            strHtml = strHtml & "<tr><td width = 33% align  = center ><B>" & strFont & _
                "Merchandiser</td><td width =33% align = center ><b>" & strFont & _
                "Buyer Inspector</td><td width = 33% align = center><b>" & strFont & _
                "Factory Manager</td></tr>"
            strHtml = strHtml & "</table>"

            Sw.Write(strHtml)
            Sw.Close()

            Dim BrowserForm As New frmReports

            BrowserForm.WebControl.Navigate2(Application.CommonAppDataPath & _
            "\Report.html")
            BrowserForm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        Finally
            If Sw IsNot Nothing Then Sw.Close()
            If Fs IsNot Nothing Then Fs.Close()
        End Try

    End Sub

    Private Function HtmlText(ByVal Value As Object) As String
        Return System.Net.WebUtility.HtmlEncode(Convert.ToString(Value))
    End Function

    ''' <summary>
    ''' Returns NumRows blank table rows used as spacing. The result starts as Nothing, which string
    ''' concatenation treats as empty.
    ''' </summary>
    Function BRSpan(Optional ByVal NumRows As Integer = 1) As String
        Dim I As Integer
        For I = 1 To NumRows
            BRSpan = BRSpan & "<tr><td>&nbsp;</td><td colspan =2>&nbsp;</td></tr>"
        Next
    End Function

    ''' <summary>
    ''' Returns the page title block from modCommon.HTMLPageHeader, then the task table's opening
    ''' and column headings. When Req is set (first page only), a summary table of buyer, sheet
    ''' number, order, style, garment and ship date comes first.
    ''' </summary>
    Private Function PageHeader(ByVal Font As String, ByVal PageNo As Integer, Optional ByVal Req As Boolean = False) As String

        Dim strHtml As String
        Dim strPageNo As String
        Dim CountDr As DataRow

        ' Total pages = Ceiling(items / 25), at least 1, plus one when the remarks move to a new
        ' page after more than 17 items on the last one. For example, 30 items give 2.
        Dim TotPages As Integer = Math.Max(1, CInt(Math.Ceiling(HTMLDS.Tables(1).Rows.Count / 25)))
        If HTMLDS.Tables(1).Rows.Count - (TotPages - 1) * 25 > 17 Then TotPages = TotPages + 1
        strPageNo = PageNo.ToString & " of " & _
            TotPages.ToString
        strHtml = modCommon.HTMLPageHeader(-33, "PRE PRODUCTION MEETING", strPageNo)

        ' Only the first header row is used. Its TranDate is shown only when it differs from the
        ' placeholder date.
        CountDr = HTMLDS.Tables(0).Rows(0)
        If Req Then
            strHtml = strHtml & _
               "<TABLE border=1 cellspacing = 0 width = 650 " & _
               "bordercolordark= white  bordercolorlight= gray >"


            'Summary Table
            strHtml = strHtml & "<tr><td width =25%>" & Font & "Buyer</td><td width = 25%>" & _
                Font & HtmlText(txtBuyer.Text) & "</td><td width = 25%>" & Font & _
                "PPM No/Date</td><td width =25%>" & Font & HtmlText(Trim(CountDr.Item("TranId"))) & _
                IIf(Trim(CountDr.Item("TranDate")) = "01/01/1900", " ", _
                "-" & HtmlText(Trim(CountDr.Item("TranDate")))) & _
                "</td></tr>"

            strHtml = strHtml & _
                "<tr><td>" & Font & "Order No/IPO No</td><td>" & _
                Font & HtmlText(txtOrderNo.Text) & "/" & HtmlText(txtIpoNo.Text) & "</td><td>" & _
                Font & "Style/ArtNo</td><td>" & Font & HtmlText(txtStyle.Text) & _
                "</td</tr>"


            strHtml = strHtml & _
             "<tr><td>" & Font & "Garment</td><td>" & _
             Font & HtmlText(txtGarment.Text) & "</td><td>" & _
             Font & "Ship Date</td><td>" & Font & dtpShipDt.Value.ToShortDateString & _
             "</td></tr>"


            strHtml = strHtml & "</table>"
            strHtml = strHtml & "<br>"
        End If

        strHtml = strHtml & _
            "<TABLE border=1 cellspacing = 0 width = 650 " & _
            "bordercolordark= white  bordercolorlight= gray >"

        strHtml = strHtml & "<TR><TD WIDTH = 6% ROWSPAN =2><B>" & _
            Font & " SlNo</B></TD><TD COLSPAN = 2></TD></TR>"

        strHtml = strHtml & _
            "<TR><TD WIDTH = 44% ><B>" & Font & "Task Description</B></TD><TD" & _
            " WIDTH = 50%><B>" & Font & "Comments</B></TD>"

        Return strHtml

    End Function

    ''' <summary>
    ''' Builds the comments cell for one task from its status word, date and comments, joined by
    ''' commas. For example, status "N" with the placeholder date and the comment "late" gives
    ''' "No,late". A status other than "Y" or "N" shows a non-breaking space and adds no comma.
    ''' </summary>
    Private Function GetPPStatus(ByVal row As String) As String
        Dim tmp As Boolean = False
        Dim Dte As Date = _
            CDate(HTMLDS.Tables(1).Rows(CInt(row)).Item("PPOnDate"))
        Select Case Trim(HTMLDS.Tables(1).Rows(CInt(row)).Item("PPstatus"))
            Case "Y"
                GetPPStatus = "Yes"
                tmp = True
            Case "N"
                GetPPStatus = "No"
                tmp = True
            Case Else
                GetPPStatus = "&nbsp;"
                tmp = False
        End Select

        If CDate(HTMLDS.Tables(1).Rows(CInt(row)).Item("PPOnDate")).ToShortDateString <> "01/01/1900" Then
            If tmp Then GetPPStatus = GetPPStatus & ","
            ' The date is written as the first six characters of the short date followed by the
            ' last two digits of the year.
            GetPPStatus = GetPPStatus & "on " & Dte.ToShortDateString.Substring(0, 6) & _
             Dte.Year.ToString.Substring(2, 2)
            tmp = True
        End If

        If Trim(HTMLDS.Tables(1).Rows(CInt(row)).Item("Comments")).Length > 0 Then
            If tmp Then GetPPStatus = GetPPStatus & ","
            GetPPStatus = GetPPStatus & HtmlText(Trim(HTMLDS.Tables(1).Rows(CInt(row)).Item("Comments")))
        End If

    End Function

    ''' <summary>
    ''' Turns a task's Type letter into its group heading. Letters not listed return Nothing.
    ''' </summary>
    Private Function GetDescType(ByVal ROW As Integer) As String
        Select Case Trim(HTMLDS.Tables(1).Rows(ROW).Item("Type"))
            Case "G"
                GetDescType = "General"
            Case "T"
                GetDescType = "Trims"
            Case "P"
                GetDescType = "Packing"
            Case "F"
                GetDescType = "Fabric"
            Case "R"
                GetDescType = "Production"
            Case "C"
                GetDescType = "Cutting Approval"
            Case "S"
                GetDescType = "Sewing Approval"
            Case "I"
                GetDescType = "Finishing Approval"
            Case "O"
                GetDescType = "Others"
            Case Else

        End Select
    End Function

    ''' <summary>
    ''' Function keys fire the toolbar buttons by index, but only the ones that are visible. F2 is
    ''' tested twice, so with both visible, button 0 and then button 8 run on one key press. Alt+X
    ''' switches between the grid tab and the remarks tab.
    ''' </summary>
    Private Sub frmPPMsheet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F2 Then 'Add..
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(0))
            If Me.tbrGeneral.Buttons(0).Visible = True Then Me.tbrGeneral_ButtonClick(sender, eventArgs)

        End If
        If e.KeyCode = Keys.F3 Then 'Edit..
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(1))
            If Me.tbrGeneral.Buttons(1).Visible = True Then Me.tbrGeneral_ButtonClick(sender, eventArgs)

        End If
        If e.KeyCode = Keys.F5 Then 'Cancel..
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(5))
            If Me.tbrGeneral.Buttons(5).Visible = True Then Me.tbrGeneral_ButtonClick(sender, eventArgs)

        End If

        If e.KeyCode = Keys.F6 Then 'Delete..
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(2))
            If Me.tbrGeneral.Buttons(2).Visible = True Then Me.tbrGeneral_ButtonClick(sender, eventArgs)

        End If
        If e.KeyCode = Keys.F8 Then 'Exit..
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(7))
            If Me.tbrGeneral.Buttons(7).Visible = True Then Me.tbrGeneral_ButtonClick(sender, eventArgs)

        End If
        If e.KeyCode = Keys.F9 Then 'Save..
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(4))
            If Me.tbrGeneral.Buttons(4).Visible = True Then Me.tbrGeneral_ButtonClick(sender, eventArgs)

        End If
        If e.KeyCode = Keys.F2 Then 'search..
            Dim eventArgs As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(8))
            If Me.tbrGeneral.Buttons(8).Visible = True Then Me.tbrGeneral_ButtonClick(sender, eventArgs)
        End If
        If e.KeyCode = Keys.X And e.Modifiers = Keys.Alt Then
            If tbcMain.SelectedIndex = 0 Then
                tbcMain.SelectedIndex = 1
                rtfRemarks1.Focus()
            Else
                tbcMain.SelectedIndex = 0
                grddetails.Focus()
            End If
        End If

    End Sub

    Private Sub lblrepeatedipono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblrepeatedipono.Click
        RepIpoNumberHelp()
    End Sub

    ''' <summary>
    ''' The Tag becomes an empty string rather than 0. Val of an empty string is 0, so callers that
    ''' use Val still read it as "nothing chosen".
    ''' </summary>
    Private Sub txtrepipono_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtrepipono.TextChanged
        If txtrepipono.Text.Length = 0 Then
            txtrepipono.Tag = ""
        End If
    End Sub

    Private Sub txtrepipono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtrepipono.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then RepIpoNumberHelp()
    End Sub

    Private Sub txtrepipono_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtrepipono.KeyUp
    End Sub
End Class
