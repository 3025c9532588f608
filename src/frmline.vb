' Maintains one production line record: a header (name, unit, floor, machines per column, bend
' type, capacity) and a grid of machine and operation rows, read from and written to WovenService
' stored procedures. The toolbar handler sets the Mode string ("New", "Edit", "Delete" or
' "Cancel"), and Save, LoadHeaderValues and LoadDetailValues read it to choose which LineID they
' send. Lookup dialogs fill the text boxes and grid cells; each grid cell keeps a display name in
' Text and the matching ID in CellTag, and saving and counting read those IDs back. Grid rows can
' also be seeded from a garment's machine list or a time study, or copied and pasted, and
' machcount keeps TxtTotMachine in step. A sketch of the line layout is drawn on pb1 from the bend
' type and redrawn on paint and selection events.
Imports Target.WovenServ
Public Class frmline
    ''' <summary>
    ''' Service proxy shared by every database call here; the load, save and print routines create
    ''' it on first use when it is still Nothing and then reuse it.
    ''' </summary>
    Dim obj As WovenService
    ''' <summary>
    ''' Set from the grid's active cell on each grid key press; OperationMstHelp and MachineMstHelp
    ''' write their selection into row intcurRow.
    ''' </summary>
    Private intcurRow, intCurCol As Long
    ''' <summary>
    ''' "New" makes Save send -33 as the LineID, makes LoadHeaderValues write 0, and blocks the line
    ''' lookup; "Edit" makes them use the ID kept in tbLineName.Tag.
    ''' </summary>
    Dim Mode As String
    ''' <summary>
    ''' copyRow holds the row number that ButCopy recorded; ButPast reads the cells of that row only
    ''' when pasting.
    ''' </summary>
    Dim pastRow, copyRow As Integer
    ''' <summary>
    ''' Filled by Save on every call with newly built tables, so they always reflect the last save
    ''' attempt.
    ''' </summary>
    Dim dtHeadertbl, dtDetailtbl, dtsubDetailtbl As DataTable
    ''' <summary>
    ''' Grid column indexes. LoadDetailValues, machcount and ButPast use the literal numbers 1, 2, 3
    ''' and 5, which stand for MachineType, MachineID, operationId and Owner here.
    ''' </summary>
    Public Enum DCol
        SlNo = 0
        MachineType = 1
        MachineID = 2
        operationId = 3
        Target = 4
        Owner = 5
        Active = 6
    End Enum

    ''' <summary>
    ''' Loads the machines and operations listed for the garment whose ID is in txtGarDesc.Tag and
    ''' writes one grid row for each result row. Grid rows that already exist are reused and MaxRows
    ''' grows only when the result is longer. For example, with 10 grid rows and 4 results, rows 1
    ''' to 4 are filled and rows 5 to 10 stay blank after ClearGrid. Target and Owner are not
    ''' written here, so they stay empty.
    ''' </summary>
    Public Sub DisplayGOP()
        Dim strsql As String, GD As DataSet
        Dim objxml As New Xml.XmlDocument
        Dim pvarGarmentID As WovenServ.SqlParameter, pvararrparam() As WovenServ.SqlParameter
        Try
            pvarGarmentID = New WovenServ.SqlParameter
            pvarGarmentID.ParameterName = "@GarmentID"
            ' Val of the Tag gives 0 when no garment has been picked, and that 0 is what the
            ' procedure receives.
            pvarGarmentID.Value = Val(txtGarDesc.Tag)
            pvarGarmentID.DbType = WovenServ.DbType.Int32
            If obj Is Nothing Then
                obj = New WovenService
            End If
            ReDim pvararrparam(0)
            pvararrparam(0) = pvarGarmentID
            ' The returned result is turned into XML text here and parsed again below into a
            ' DataSet.
            strsql = obj.FillDatasetFromProcedure("SGetMachinesForGarment", pvararrparam).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Parsing and conversion run outside the Try, so their exceptions reach the caller rather
        ' than the message box.
        objxml.LoadXml(strsql)
        GD = cnvtToDs(objxml)
        ' An empty result shows a message and leaves the grid exactly as it was.
        If GD.Tables.Count < 1 Then
            MsgBox("No Such Record  Found !", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        grdDetails.BlockMode = False
        grdDetails.Protect = True
        ClearGrid(grdDetails)
        Dim dtrow As DataRow
        ' Each result row maps to grid row intRow + 1, because grid rows start at 1 while DataRow
        ' indexes start at 0.
        For intRow As Integer = 0 To GD.Tables(0).Rows.Count - 1

            dtrow = GD.Tables("Table").Rows(intRow)
            If grdDetails.MaxRows < intRow + 1 Then
                grdDetails.MaxRows += 1
            End If
            grdDetails.Row = intRow + 1
            ' Each lookup column keeps the ID in CellTag and the name in Text; LoadDetailValues
            ' saves only the CellTag values.
            grdDetails.Col = DCol.operationId
            grdDetails.CellTag = dtrow("OperationID")
            grdDetails.Text = dtrow("Operation")

            grdDetails.Col = DCol.MachineID
            grdDetails.CellTag = dtrow("MachineID")
            grdDetails.Text = dtrow("MachineName")

            grdDetails.Col = DCol.MachineType
            grdDetails.CellTag = dtrow("MachTypeID")
            grdDetails.Text = dtrow("MachineType")

            ' "1" marks the row as active; LoadDetailValues turns it into "Y" when saving.
            grdDetails.Col = DCol.Active
            grdDetails.Text = "1"

            dtrow = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Loads the machine list of the time study whose ID is in txtGarmentTS.Tag and expands each
    ''' result row into machcount identical grid rows. For example, two operations with machcount 3
    ''' and 2 give five grid rows: three copies of the first and two of the second. Unlike
    ''' DisplayGOP, this also fills Target from the data and sets Owner to "OWN".
    ''' </summary>
    Public Sub DisplayGOPTimeStudy()
        Dim intc, intk As Integer
        Dim strsql As String, GD As DataSet
        Dim objxml As New Xml.XmlDocument
        Dim pvarTimestudyID As WovenServ.SqlParameter, pvararrparam() As WovenServ.SqlParameter

        Try
            pvarTimestudyID = New WovenServ.SqlParameter
            pvarTimestudyID.ParameterName = "@TimestudyID"
            pvarTimestudyID.Value = Val(txtGarmentTS.Tag)
            pvarTimestudyID.DbType = WovenServ.DbType.Int32
            If obj Is Nothing Then
                obj = New WovenService
            End If
            ReDim pvararrparam(0)
            pvararrparam(0) = pvarTimestudyID
            strsql = obj.FillDatasetFromProcedure("VGetMachinesForTimeStudy", pvararrparam).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        objxml.LoadXml(strsql)
        GD = cnvtToDs(objxml)
        If GD.Tables.Count < 1 Then
            MsgBox("No Search Record  Found !", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        grdDetails.BlockMode = False
        grdDetails.Protect = True
        ClearGrid(grdDetails)
        ' After ClearGrid blanks the cells, MaxRows is reset to 0, so the grid ends with exactly
        ' the rows added below.
        grdDetails.MaxRows = 0
        ' intk is the running grid row across all result rows; intRow only indexes the result.
        intk = 0
        Dim dtrow As DataRow
        For intRow As Integer = 0 To GD.Tables(0).Rows.Count - 1

            dtrow = GD.Tables("Table").Rows(intRow)

            ' A machcount of 0 or less makes the inner loop run zero times, so that operation adds
            ' no grid row.
            For intc = 1 To dtrow("machcount")
                ' Each copy adds one grid row before it is written, so Row intk always exists.
                grdDetails.MaxRows += 1
                intk += 1
                grdDetails.Row = intk
                grdDetails.Col = DCol.operationId
                grdDetails.CellTag = dtrow("OperationID")
                grdDetails.Text = dtrow("Operation")
                grdDetails.Col = DCol.MachineID
                grdDetails.CellTag = dtrow("MachineID")
                grdDetails.Text = dtrow("MachineName")
                grdDetails.Col = DCol.MachineType
                grdDetails.CellTag = dtrow("MachTypeID")
                grdDetails.Text = dtrow("MachineType")
                grdDetails.Col = DCol.Target
                grdDetails.Text = dtrow("target")
                grdDetails.Col = DCol.Owner
                grdDetails.Text = "OWN"
                grdDetails.Col = DCol.Active
                grdDetails.Text = "1"
            Next
            dtrow = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Builds the single-row header table. Inside the DataSet named "Root" that Save creates,
    ''' GetXml produces
    ''' &lt;Root&gt;&lt;tblLineHdr&gt;&lt;LineID&gt;..&lt;/LineID&gt;...&lt;/tblLineHdr&gt;&lt;/Root&gt;,
    ''' so these column names are the element names the save procedure receives.
    ''' </summary>
    Public Function CreateHeaderTable() As DataTable
        Dim dt As New DataTable("tblLineHdr")
        With dt
            .Columns.Add("LineID", Type.GetType("System.Int32"))
            .Columns.Add("LineName", Type.GetType("System.String"))
            .Columns.Add("UnitID", Type.GetType("System.Int32"))
            .Columns.Add("MachPerCol", Type.GetType("System.Int32"))
            .Columns.Add("BendType", Type.GetType("System.String"))
            .Columns.Add("Floor", Type.GetType("System.String"))
            .Columns.Add("Linecapacity", Type.GetType("System.Int32"))
        End With
        Return dt
    End Function

    ''' <summary>
    ''' Builds the detail table. Save serializes it the same way as the header, with one tblLineDtl
    ''' element per grid row that has a machine. Active holds "Y" or "N", not the grid's 1 or 0.
    ''' </summary>
    Public Function CreateDetailTable() As DataTable
        Dim dt As New DataTable("tblLineDtl")
        With dt
            .Columns.Add("LineID", Type.GetType("System.Int32"))
            .Columns.Add("SlNo", Type.GetType("System.Int32"))
            .Columns.Add("MachineID", Type.GetType("System.Int32"))
            .Columns.Add("OperationID", Type.GetType("System.Int32"))
            .Columns.Add("Target", Type.GetType("System.Int32"))
            .Columns.Add("Owner", Type.GetType("System.String"))
            .Columns.Add("Active", Type.GetType("System.String"))
        End With
        Return dt
    End Function

    ''' <summary>
    ''' Opens the line lookup, copies the chosen line's header fields into the text boxes, then
    ''' calls Display to fill the grid. It returns Display's result, or False in New mode, when
    ''' nothing is selected, or on an exception. HelpDT columns are read by position in the same
    ''' order as the select list of HelpQry: ID, name, unit ID, unit name, floor, machines per
    ''' column, bend type, capacity.
    ''' </summary>
    Public Function LineMstHelp(Optional ByVal strDefText As String = "") As Boolean
        ' Adding a new line must not load an existing one over the form, so the lookup is refused
        ' in New mode.
        If Mode = "New" Then Return False
        Dim strErrMsg As String
        Dim ObjHelp As frmHelp
        ' ReDim (9) creates indexes 0 to 9; the assignments below fill 0 to 8.
        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)
        StrColName(0) = "LineID"
        StrColName(1) = "LineName"
        StrColName(2) = "UnitId"
        StrColName(3) = "AccName"
        StrColName(4) = "Floor"
        StrColName(5) = "MachPerCol"
        StrColName(6) = "BendType"
        StrColName(7) = "InUse"
        StrColName(8) = "LineCapacity"
        StrColCap(0) = "LineID"
        StrColCap(1) = "LineName"
        StrColCap(2) = "UnitId"
        StrColCap(3) = "Unit Name"
        StrColCap(4) = "Floor"
        StrColCap(5) = "Mach Per Col"
        StrColCap(6) = "BendType"
        StrColCap(7) = "In Use"
        StrColCap(8) = "Line Capacity"
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(3) = 200
        StrColWidth(4) = 80
        StrColWidth(5) = 50
        StrColWidth(6) = 80
        StrColWidth(7) = 50
        StrColWidth(8) = 50
        ' Units are limited to account types U and S, the same filter that UnitHelp passes to the
        ' general search.
        HelpQry = "Select A.LineID,A.LineName,A.UnitID , C.AccName ,Floor  ,MachPerCol ,BendType,linecapacity   from  tblLineHdr A ,tblGenMst C  where A.Unitid = C.Accid and C.Acctype in('U','S') "
        ObjHelp = New frmHelp
        ' The dialog opens only when PopulateControls returns True; either way HelpDT is read
        ' next.
        If ObjHelp.PopulateControls(1, "Line Help  ", 1, strDefText, True) = True Then
            ObjHelp.ShowDialog()
        End If
        Try
            ' An empty HelpDT leaves the form unchanged and returns False, so the callers keep
            ' their current Mode and toolbar.
            If HelpDT.Rows.Count <> 0 Then
                ' The line ID goes into the Tag, which Display, Delete, printlinemaster and an
                ' edit-mode Save all read as the record key.
                tbLineName.Tag = Val(HelpDT.Rows(0)(0))
                tbLineName.Text = CStr(HelpDT.Rows(0)(1))
                tbUnitID.Tag = HelpDT.Rows(0)(2)
                tbUnitID.Text = HelpDT.Rows(0)(3)
                tbFloor.Text = HelpDT.Rows(0)(4)
                tbMachPerCol.Text = HelpDT.Rows(0)(5)
                tbBendType.Text = HelpDT.Rows(0)(6)
                TblineCapacity.Text = HelpDT.Rows(0)(7)
                ' Display reloads the grid from the database for the ID just placed in
                ' tbLineName.Tag.
                If Display() Then Return True
                Return False
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes the line whose ID is in tbLineName.Tag by calling the same save procedure with Mode
    ''' "Delete" and placeholder header and detail documents. The procedure's reply string decides
    ''' the outcome: any text containing "Error:" is shown as a failure, and anything else is
    ''' written into tbLineName.Text before the success message. The toolbar handler clears the form
    ''' afterwards whatever the outcome.
    ''' </summary>
    Public Sub Delete()
        Dim pharHeaderDoc As New WovenServ.SqlParameter
        pharHeaderDoc.ParameterName = "@HeaderDoc"
        pharHeaderDoc.DbType = WovenServ.DbType.String
        pharHeaderDoc.Value = "<Root> "
        Dim pardtlDoc As New WovenServ.SqlParameter
        pardtlDoc.ParameterName = "@DetailDoc"
        pardtlDoc.DbType = WovenServ.DbType.String
        pardtlDoc.Value = "<Root>"
        Dim pvarLineId As New WovenServ.SqlParameter
        pvarLineId.ParameterName = "@LineId"
        pvarLineId.DbType = WovenServ.DbType.Int64
        pvarLineId.Value = Val(tbLineName.Tag)
        Dim pvarMode As New WovenServ.SqlParameter
        pvarMode.ParameterName = "@Mode"
        pvarMode.DbType = WovenServ.DbType.String
        pvarMode.Value = "Delete"
        ' All four parameters are sent as inputs; unlike Save, nothing is read back from them.
        Dim pvararParam() As WovenServ.SqlParameter = {pharHeaderDoc, pardtlDoc, pvarLineId, pvarMode}
        Dim strResult As String
        Try
            strResult = obj.ExecuteProcedure("sSaveLineMst", pvararParam)
        Catch Ex As Exception
            ' An exception is turned into an "Error:" string so the single check below handles
            ' both service failures and errors the procedure reports.
            strResult = "Error: " & Ex.Message
        End Try
        If strResult.IndexOf("Error:") >= 0 Then
            MsgBox(strResult, MsgBoxStyle.Critical, Me.Text)
        Else
            ' On success the procedure's reply replaces the line name shown; the Delete toolbar
            ' case then clears it through ClearControls.
            tbLineName.Text = strResult
            MsgBox("Record Deleted!", MsgBoxStyle.Information, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Serializes the header and grid into two XML documents and sends them with the line ID and
    ''' Mode to sSaveLineMst. It returns True only when the call raises no exception and its reply
    ''' does not contain "Error:". For a new line the procedure's returned ID is stored in
    ''' tbLineName.Tag. The toolbar handler then switches Mode to "Edit", so the next save updates
    ''' that record instead of creating another.
    ''' </summary>
    Public Function Save() As Boolean

        ' Each table gets its own DataSet named "Root", so each parameter is a separate document
        ' with <Root> as its top element.
        Dim dsHeaderDataSet As New DataSet("Root")
        ' Row values come from the form at the moment of saving, through LoadHeaderValues and
        ' LoadDetailValues.
        dtHeadertbl = CreateHeaderTable()
        LoadHeaderValues(dtHeadertbl)
        dsHeaderDataSet.Tables.Add(dtHeadertbl)
        Dim dsDetailDataSet As New DataSet("Root")
        dtDetailtbl = CreateDetailTable()
        LoadDetailValues(dtDetailtbl)
        dsDetailDataSet.Tables.Add(dtDetailtbl)

        Dim pharHeaderDoc As New WovenServ.SqlParameter
        pharHeaderDoc.ParameterName = "@HeaderDoc"
        pharHeaderDoc.DbType = WovenServ.DbType.String
        pharHeaderDoc.Value = dsHeaderDataSet.GetXml

        Dim pardtlDoc As New WovenServ.SqlParameter
        pardtlDoc.ParameterName = "@DetailDoc"
        pardtlDoc.DbType = WovenServ.DbType.String
        pardtlDoc.Value = dsDetailDataSet.GetXml

        Dim pvarLineId As New WovenServ.SqlParameter
        pvarLineId.ParameterName = "@LineID"
        pvarLineId.DbType = WovenServ.DbType.Int32
        ' The parameter is InputOutput: the procedure hands back the line's ID, which goes into
        ' tbLineName.Tag, so a new line's next save or delete targets it.
        pvarLineId.Direction = WovenServ.ParameterDirection.InputOutput
        If Mode = "New" Then
            ' New lines send -33 here and in each detail row's LineID, while the header row itself
            ' carries 0.
            pvarLineId.Value = -33
        Else
            pvarLineId.Value = Val(tbLineName.Tag)
        End If

        Dim pvarMode As New WovenServ.SqlParameter
        pvarMode.ParameterName = "@Mode"
        pvarMode.DbType = WovenServ.DbType.String
        pvarMode.Value = Mode
        Try
        Dim objWriter As New System.IO.StreamWriter("c:\LineMstScript.txt")
        objWriter.WriteLine("Exec sSaveLineMst  ")
        objWriter.WriteLine("'" & dsHeaderDataSet.GetXml() & "'")
        objWriter.WriteLine(" , ")
        objWriter.WriteLine("'" & dsDetailDataSet.GetXml() & "'")
        objWriter.WriteLine(" , ")
        objWriter.WriteLine(pvarLineId.Value.ToString())
        objWriter.WriteLine(" , ")
        objWriter.WriteLine("'" & Mode & "' ")
        objWriter.Close()
        Catch ExScript As Exception
        End Try

        ' pvarLineId comes first in this array, which is why the result is read back through index
        ' 0 below.
        Dim pvararParam() As WovenServ.SqlParameter = {pvarLineId, pardtlDoc, pharHeaderDoc, pvarMode}
        Dim strResult As String
        Try
            If obj Is Nothing Then obj = New WovenService
            strResult = obj.ExecuteProcedure("sSaveLineMst", pvararParam)
            ' Any reply that contains "Error:" anywhere counts as a failure, even when no
            ' exception was raised.
            If strResult.IndexOf("Error:") >= 0 Then
                MsgBox(strResult, MsgBoxStyle.Critical, Me.Text)
                Return False
            End If
            ' Only a new line needs the returned ID; in Edit mode the Tag already holds the ID
            ' that was sent.
            If Mode = "New" Then tbLineName.Tag = Val(pvararParam(0).Value)
        Catch Ex As Exception
            ' A service exception shows its message and returns False. The Save toolbar case then
            ' leaves the form editable and keeps the current Mode.
            strResult = Ex.Message
            MsgBox(strResult, MsgBoxStyle.Critical, Me.Text)
            Return False
        End Try

        ' This is reached only when no exception occurred and the reply had no "Error:" text.
        MsgBox("Saved!", MsgBoxStyle.Information, Me.Text)
        Return True

    End Function

    ''' <summary>
    ''' Checks the header fields in a fixed order (name, unit, bend type, machines per column,
    ''' capacity). It stops at the first failure, shows a message, puts focus on that field and
    ''' returns False. Units and numbers count as missing when their value is 0, so text that does
    ''' not parse as a number fails like an empty box. Floor is not checked and may be empty.
    ''' </summary>
    Public Function IsValid() As Boolean
        If Trim(tbLineName.Text) = "" Then
            MsgBox("Please Enter Line Name !", MsgBoxStyle.Exclamation, Me.Text)
            tbLineName.Focus()
            ' Exit Function in a Boolean function returns False, the default value, which stops
            ' the Save toolbar case.
            Exit Function
        End If
        ' The unit is checked by its ID in the Tag, not its text, so typed text without a lookup
        ' still fails here.
        If Val(tbUnitID.Tag) = 0 Then
            MsgBox("Please Select A Unit !", MsgBoxStyle.Exclamation, Me.Text)
            tbUnitID.Focus()
            Exit Function
        End If
        If tbBendType.Text = "" Then
            MsgBox("Please Select Line Type !", MsgBoxStyle.Exclamation, Me.Text)
            tbBendType.Focus()
            Exit Function
        End If
        If Val(tbMachPerCol.Text) = 0 Then
            MsgBox("Please Enter Machines Per Column !", MsgBoxStyle.Exclamation, Me.Text)
            tbMachPerCol.Focus()
            Exit Function
        End If
        If Val(TblineCapacity.Text) = 0 Then
            MsgBox("Please Enter Line Capacity !", MsgBoxStyle.Exclamation, Me.Text)
            TblineCapacity.Focus()
            Exit Function
        End If


        With grdDetails
            For ilNLoopCounter As Integer = 1 To grdDetails.MaxRows
                .Row = ilNLoopCounter
                .Col = DCol.MachineID
            Next
        End With

        Return True
    End Function

    ''' <summary>
    ''' Starts the form in the browse state: the toolbar is in its load layout, the header fields
    ''' are read-only, the grid is disabled, and only the line name box takes keys, so its Enter or
    ''' search key can open the line lookup.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        '  Add any initialization after the InitializeComponent() call

        ToolbarWhenLoad(tbrGeneral)
        ' Disable makes tbLineName read-only without disabling it, and the next line makes sure it
        ' stays enabled, so its KeyDown lookup still fires.
        Disable()
        tbLineName.Enabled = True

    End Sub
    Dim OSDateFormat As String = "dd/MM/yyyy"
    Dim sqlDateFormat As String = "MM/dd/yyyy"
    Dim ServOj As WovenService
    ''' <summary>
    ''' Opens the operation lookup and writes the chosen operation, its target, "OWN" and active "1"
    ''' into row intcurRow. The machine type and machine are replaced only when the row has no
    ''' machine type yet (CellTag 0) or already has the same type as the operation. For example, a
    ''' row with type 5 keeps its machine when an operation of type 7 is chosen, but one of type 5
    ''' or an empty row takes the operation's machine.
    ''' </summary>
    Private Sub OperationMstHelp(Optional ByVal StrDefText As String = "", _
                   Optional ByVal StrCond As String = "")
        Try
            ReDim StrColName(6)
            ReDim StrColCap(6)
            ReDim StrColWidth(6)
            StrColName(0) = "OperationId"
            StrColName(1) = "Operation"
            StrColName(2) = "MachTypeID"
            StrColName(3) = "MachineType"
            StrColName(4) = "MachineId"
            StrColName(5) = "MachineName"
            StrColName(6) = "Target"
            StrColCap(0) = "OperationId"
            StrColCap(1) = "Operation"
            StrColCap(2) = "MachTypeID"
            StrColCap(3) = "Machine Type"
            StrColCap(4) = "MachineId"
            StrColCap(5) = "Machine Name"
            StrColCap(6) = "Target"
            StrColWidth(0) = 0
            StrColWidth(1) = 200
            StrColWidth(2) = 0
            StrColWidth(3) = 100
            StrColWidth(4) = 0
            StrColWidth(5) = 150
            StrColWidth(6) = 60
            Dim ObjHelp As New frmHelp
            Dim sqlsqlDateFormat As String = ""
            ' The lookup joins each operation to its default machine and that machine's type, so
            ' the grid row can be completed from one selection.
            HelpQry = "  Select OperationId,Operation ,C.MachTypeID ,C.MachineType,B.MachineId ,B.MachineName,A.Stm from tblOperationMst A ,tblMachineMst B ,tblMachTypeMst C Where A.MachineID = B.MachineID and C.MachTYpeID = B.MachtypeID  order by Operation    " & sqlsqlDateFormat

            If ObjHelp.PopulateControls(1, "Operation Help", 1, StrDefText, True) = True Then ObjHelp.ShowDialog()
            ' An empty HelpDT leaves the row untouched.
            If Not (HelpDT.Rows.Count = 0) Then
                With grdDetails
                    .Row = intcurRow
                    .Col = DCol.operationId
                    .Text = Trim(HelpDT.Rows(0)("Operation"))
                    .CellTag = Trim(HelpDT.Rows(0)("OperationID"))

                    .Col = DCol.MachineType
                    ' The existing machine type ID is read before anything in this column is
                    ' overwritten, so both checks below compare against the row's old type.
                    Dim intMach As Integer = .CellTag
                    ' A row with no type takes the operation's type; a row with a matching type is
                    ' refreshed; a different type is kept.
                    If Val(intMach) = 0 Or Val(intMach) = Val(HelpDT.Rows(0)("MachTypeID")) Then
                        .Text = Trim(HelpDT.Rows(0)("MachineType"))
                        .CellTag = Trim(HelpDT.Rows(0)("MachTypeID"))
                    End If

                    .Col = DCol.MachineID
                    ' The machine follows the same test as its type, so the machine type and
                    ' machine ID in a row stay consistent with each other.
                    If Val(intMach) = 0 Or Val(intMach) = Val(HelpDT.Rows(0)("MachTypeID")) Then
                        .Text = Trim(HelpDT.Rows(0)("MachineName"))
                        .CellTag = Trim(HelpDT.Rows(0)("MachineId"))
                    End If

                    .Col = DCol.Target
                    ' The target always comes from the chosen operation, even when the machine was
                    ' kept.
                    .Text = Val(HelpDT.Rows(0)("target"))

                    .Col = DCol.Owner
                    .Text = "OWN"
                    .Col = DCol.Active

                    .Text = "1"
                End With
            End If

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the machine lookup and writes the chosen machine's type and machine into row
    ''' intcurRow, with Owner "OWN" and active "1". The operation and target in that row are not
    ''' changed.
    ''' </summary>
    Private Sub MachineMstHelp(Optional ByVal StrDefText As String = "", _
                               Optional ByVal StrCond As String = "")
        Try
            ReDim StrColName(8)
            ReDim StrColCap(8)
            ReDim StrColWidth(8)
            StrColName(0) = "MachTypeId"
            StrColName(1) = "MachineType"
            StrColName(2) = "MachineName"
            StrColName(3) = "MachineId"
            StrColName(4) = "Brand"
            StrColName(5) = "Model"
            StrColName(6) = "Way"
            StrColName(7) = "PurchaseDt"
            StrColName(8) = "ExpDt"
            StrColCap(0) = "MachTypeId"
            StrColCap(1) = "MachineType"
            StrColCap(2) = "MachineName"
            StrColCap(3) = "MachineId"
            StrColCap(4) = "Brand"
            StrColCap(5) = "Model"
            StrColCap(6) = "Function"
            StrColCap(7) = "Purchase Date"
            StrColCap(8) = "Expiry Date"
            StrColWidth(0) = 0
            StrColWidth(1) = 120
            StrColWidth(2) = 120
            StrColWidth(3) = 0
            StrColWidth(4) = 120
            StrColWidth(5) = 120
            StrColWidth(6) = 150
            StrColWidth(7) = 100
            StrColWidth(8) = 100
            ' Dates are formatted by the query with SQL Server style 103 (dd/mm/yyyy) before they
            ' reach the grid of the dialog.
            Dim ObjHelp As New frmHelp

            HelpQry = "Select M.MachTypeId,MachineType,MachineName,MachineId,Brand,Model,Way,convert(varchar(10),PurchaseDt,103) as PurchaseDt,convert(varchar(10),ExpDt,103) as ExpDt from TblMachineMst M,TblMachTypeMst T  where M.MachTypeId=T.MAchTypeId order by MachineId Asc"

            If Len(StrCond) > 0 Then HelpQry = HelpQry & " and " & StrCond
            If ObjHelp.PopulateControls(1, "Machine Master Help", 1, StrDefText, True) = True Then ObjHelp.ShowDialog()
            ' An empty HelpDT leaves the row untouched.
            If Not (HelpDT.Rows.Count = 0) Then
                With grdDetails
                    .Row = intcurRow
                    .Col = DCol.MachineType
                    .Text = Trim(HelpDT.Rows(0)("MachineType"))
                    .CellTag = Trim(HelpDT.Rows(0)("MachTypeId"))

                    .Col = DCol.MachineID
                    .Text = Trim(HelpDT.Rows(0)("MachineName"))
                    .CellTag = Trim(HelpDT.Rows(0)("MachineId"))

                    .Col = DCol.Owner
                    .Text = "OWN"
                    .Col = DCol.Active

                    .Text = "1"
                End With
            End If

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the general account search limited to unit types U and S, starting from the current
    ''' unit text. The unit name and ID change only when the search reports a selection through Ret,
    ''' so a cancelled search keeps the previous unit.
    ''' </summary>
    Public Function UnitHelp()
        Dim objGblSearch As New clsGblSearch
        Dim gmstype As clsGblSearch.GenMasterType
        gmstype = objGblSearch.GeneralMaster(" and AccType in('U','S')", "Unit Help", tbUnitID.Text)

        If gmstype.Ret Then
            tbUnitID.Text = gmstype.AccName
            tbUnitID.Tag = gmstype.AccId
        End If

    End Function

    ''' <summary>
    ''' Resets every header field and gives the ID tags 0, which IsValid and the lookup handlers
    ''' treat as "nothing selected". ClearGrid blanks the cells but keeps the row count, so the grid
    ''' keeps its size.
    ''' </summary>
    Sub ClearControls()
        txtGarDesc.Text = ""
        txtGarDesc.Tag = 0
        tbUnitID.Tag = 0
        txtGarmentTS.Tag = ""
        txtGarmentTS.Tag = 0
        tbLineName.Text = ""
        tbUnitID.Text = ""
        tbMachPerCol.Text = ""
        txtGarmentTS.Text = ""
        tbBendType.Text = ""
        tbFloor.Text = ""
        TxtTotMachine.Text = ""
        ClearGrid(grdDetails)
        ' Resets the paste count to 1, so ButPast makes one copy unless the user changes it.
        txtCopytimes.Text = 1
        TblineCapacity.Text = ""
    End Sub

    ''' <summary>
    ''' Undoes Disable for the header fields, garment boxes and grid; TblineCapacity and
    ''' txtCopytimes are changed by neither routine.
    ''' </summary>
    Sub Enable()
        txtGarDesc.Enabled = True
        txtGarmentTS.Enabled = True
        tbLineName.ReadOnly = False
        tbUnitID.ReadOnly = False
        tbMachPerCol.ReadOnly = False
        tbBendType.Enabled = True
        tbFloor.Enabled = True
        grdDetails.Enabled = True

    End Sub
    ''' <summary>
    ''' Runs the action named by the button's Tag. Add and Edit set Mode and enable editing. Save
    ''' validates, saves and, on success, returns the form to browse state in Edit mode. Help loads
    ''' an existing line. "Mode" cancels after confirmation. Delete removes the current line after
    ''' confirmation. KeyManipulations calls this same routine with a constructed event, so keyboard
    ''' shortcuts go through these cases too.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        With e.Button
            Select Case .Tag
                Case "Add"
                    Errp1.Dispose()
                    ' Mode must be "New" before the line is saved, because Save and the detail
                    ' rows use it to send the -33 placeholder ID.
                    Mode = "New"
                    ClearControls()
                    Enable()
                    tbLineName.Enabled = True
                    GenrForTblr(e, Me.tbrGeneral, Me)
                    tbUnitID.Focus()
                Case "Exit"
                    Me.Close()
                Case "Edit"
                    Errp1.Dispose()
                    Mode = "Edit"
                    ToolbarWhenAdd(Me.tbrGeneral)
                    Enable()
                Case "Save"
                    Errp1.Dispose()
                    ' Save runs only after IsValid passes; a failed save leaves the form editable
                    ' and Mode unchanged.
                    If IsValid() Then
                        Dim blnResult As Boolean = Save()
                        If blnResult Then
                            Disable()
                            tbrGeneral.Enabled = True
                            ' After a save the record exists, so Mode becomes "Edit"; for a new
                            ' line Save has already stored the returned ID in tbLineName.Tag for
                            ' later saves and deletes.
                            Mode = "Edit"
                            ToolbarWhenEditOrDelete(tbrGeneral)
                        End If
                    End If
                Case "Help"
                    ' The line lookup is not offered while a new line is being entered, and not
                    ' when the name box is disabled.
                    If Mode = "New" Then Exit Sub
                    If tbLineName.Enabled = False Then Exit Sub
                    ' On a successful lookup the form goes back to browse state with Mode "Edit";
                    ' a failed or empty lookup changes nothing.
                    If LineMstHelp(Trim(tbLineName.Text)) Then
                        Disable()
                        tbLineName.Enabled = True
                        Mode = "Edit"
                        ToolbarWhenEditOrDelete(tbrGeneral)
                    End If

                Case "Mode"
                    ' Answering No keeps all edits and the current Mode.
                    If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Mode = "Cancel"
                    Errp1.Dispose()

                    ToolbarWhenLoad(Me.tbrGeneral)
                    ClearControls()
                    Disable()
                    tbrGeneral.Enabled = True
                    tbLineName.Enabled = True
                Case "Print"
                    printlinemaster()
                Case "Delete"
                    Mode = "Delete"
                    If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    ' Delete shows its own success or error message; the form is cleared and the
                    ' toolbar reset whichever message appeared.
                    Delete()
                    ClearControls()
                    ToolbarWhenLoad(Me.tbrGeneral)
            End Select
        End With
    End Sub



    ''' <summary>
    ''' Turns shortcut keys into toolbar clicks by button position: 0 New, 1 Edit, 2 Delete, 4 Save,
    ''' 5 Cancel, 7 Exit. A key acts only while its button is visible, so the toolbar layout for the
    ''' current state decides which shortcuts work. The grid's KeyDown handler forwards F1 to F11
    ''' here, so the shortcuts also work while the grid has focus.
    ''' </summary>
    Private Sub KeyManipulations(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = NewKey Then
            ' The button passed in carries the Tag that the toolbar handler dispatches on, so the
            ' key acts exactly like a click.
            Dim arg As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, arg)
        End If
        If e.KeyCode = EditKey Then
            Dim arg As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, arg)
        End If
        If e.KeyCode = CancelKey Then
            Dim arg As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, arg)
        End If

        If e.KeyCode = DeleteKey Then
            Dim arg As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, arg)
        End If
        If e.KeyCode = ExitKey Then
            Dim arg As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, arg)
        End If
        If e.KeyCode = SaveKey Then
            Dim arg As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, arg)
        End If
    End Sub

    ''' <summary>
    ''' Blanks every cell from row 1 to MaxRows and column 1 to MaxCols, setting Text to empty and
    ''' CellTag to 0. MaxRows is not changed. Because CellTag 0 in the machine column marks an empty
    ''' row, cleared rows are skipped by LoadDetailValues and not counted by machcount.
    ''' </summary>
    Public Sub ClearGrid(ByVal GRID As AxFPSpreadADO.AxfpSpread)
        Dim ilRowCounter As Integer, ilColCounter As Integer
        With GRID
            For ilRowCounter = 1 To GRID.MaxRows
                .Row = ilRowCounter
                For ilColCounter = 1 To GRID.MaxCols
                    .Col = ilColCounter
                    .Text = ""
                    .CellTag = 0
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Puts the form into browse state: header text boxes become read-only, the list and garment
    ''' boxes and the grid are disabled. tbFloor ends up disabled because the last assignment wins.
    ''' </summary>
    Public Sub Disable()
        txtGarDesc.Enabled = False
        txtGarmentTS.Enabled = False
        tbLineName.ReadOnly = True
        tbUnitID.ReadOnly = True
        tbMachPerCol.ReadOnly = True
        tbBendType.Enabled = False
        tbFloor.Enabled = True
        grdDetails.Enabled = False
        tbFloor.Enabled = False
    End Sub

    ''' <summary>
    ''' Copies the header boxes into one new row of dt. In New mode LineID is 0; otherwise it is the
    ''' ID in tbLineName.Tag. Numeric fields go through Val, so empty or non-numeric text is saved
    ''' as 0.
    ''' </summary>
    Public Sub LoadHeaderValues(ByRef dt As DataTable)
        Dim dr As DataRow
        dr = dt.NewRow()
        If Mode = "New" Then
            dr("LineID") = 0
        Else
            dr("LineID") = Val(tbLineName.Tag)
        End If
        dr("LineName") = Trim(tbLineName.Text)
        dr("UnitID") = Val(tbUnitID.Tag)
        dr("MachPerCol") = Val(tbMachPerCol.Text)
        dr("BendType") = Trim(tbBendType.Text)
        dr("Floor") = Trim(tbFloor.Text)
        dr("Linecapacity") = Val(TblineCapacity.Text)
        dt.Rows.Add(dr)

    End Sub

    ''' <summary>
    ''' Adds one detail row for each grid row that has a machine ID in column 2; rows without one
    ''' are skipped even when they have an operation. SlNo counts only the rows kept, so grid rows
    ''' 1, 3 and 4 with machines become SlNo 1, 2 and 3. The ID columns come from CellTag and
    ''' Target, Owner and Active from the cell text.
    ''' </summary>
    Public Sub LoadDetailValues(ByRef dt As DataTable)
        Dim slno As Long
        With grdDetails
            slno = 0
            For ilRowCnt As Integer = 1 To grdDetails.MaxRows
                .Row = ilRowCnt
                .Col = 2
                ' This is the same empty-row test machcount uses, so TxtTotMachine equals the
                ' number of detail rows a save sends.
                If grdDetails.CellTag = 0 Then Continue For
                slno = slno + 1
                Dim dr As DataRow
                dr = dt.NewRow()
                If Mode = "New" Then
                    ' -33 matches the LineID that Save sends for a new line.
                    dr("LineID") = -33
                Else
                    dr("LineID") = Val(tbLineName.Tag)
                End If

                .Col = 0
                dr("SlNo") = slno
                .Col = 2
                dr("MachineID") = Val(.CellTag)
                .Col = 3
                dr("OperationID") = Val(.CellTag)
                .Col = 4
                dr("Target") = Val(.Text)
                .Col = 5
                dr("Owner") = Trim(.Text)
                .Col = 6
                ' Active text "1" becomes "Y"; blank, "0" or any other value becomes "N".
                dr("Active") = IIf(Val(.Text) = 1, "Y", "N")

                dt.Rows.Add(dr)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Reloads the grid for the line ID in tbLineName.Tag from sgetLineMst; the header boxes are
    ''' expected to be filled already by the caller. When the result has fewer than two tables the
    ''' grid is left as it was and True is still returned. Only a failed service call returns False.
    ''' Afterwards it recounts the machines and redraws the line sketch.
    ''' </summary>
    Public Function Display() As Boolean
        Dim GD As DataSet
        Dim objxml As New Xml.XmlDocument
        Dim strsql As String
        Dim pvarLineId As WovenServ.SqlParameter, pvararrparam() As WovenServ.SqlParameter
        Try
            pvarLineId = New WovenServ.SqlParameter
            pvarLineId.ParameterName = "@LineId"
            pvarLineId.Value = Val(tbLineName.Tag)
            pvarLineId.DbType = WovenServ.DbType.Int32
            ReDim pvararrparam(0)
            pvararrparam(0) = pvarLineId
            If obj Is Nothing Then
                obj = New WovenService
            End If
            strsql = obj.FillDatasetFromProcedure("sgetLineMst", pvararrparam).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return False
        End Try

        objxml.LoadXml(strsql)
        GD = cnvtToDs(objxml)
        ' The grid is filled from the first table; printlinemaster treats the second table of this
        ' procedure as the header.
        If GD.Tables.Count < 2 Then Return True
        ' Rows are cleared before loading, and MaxRows only grows, so rows beyond the loaded count
        ' stay blank.
        ClearGrid(grdDetails)

        Dim dtrow As DataRow
        For intRow As Integer = 0 To GD.Tables(0).Rows.Count - 1
            dtrow = GD.Tables("Table").Rows(intRow)
            If grdDetails.MaxRows < intRow + 1 Then
                grdDetails.MaxRows += 1
            End If
            grdDetails.Row = intRow + 1

            grdDetails.Col = DCol.MachineID
            grdDetails.CellTag = dtrow("MachineID")
            grdDetails.Text = dtrow("MachineName")

            grdDetails.Col = DCol.operationId
            grdDetails.CellTag = dtrow("OperationID")
            grdDetails.Text = dtrow("Operation")

            ' Only the type's name is written here; its CellTag stays 0 from ClearGrid, which
            ' OperationMstHelp treats as a row with no machine type.
            grdDetails.Col = DCol.MachineType
            grdDetails.Text = dtrow("MachineType")

            grdDetails.Col = DCol.Target
            grdDetails.Text = dtrow("Target")

            grdDetails.Col = DCol.Owner
            grdDetails.Text = dtrow("owner")

            grdDetails.Col = DCol.Active
            ' The reverse of LoadDetailValues: "Y" shows as 1 and any other value shows as 0.
            If dtrow("Active") = "Y" Then
                grdDetails.Text = 1
            Else
                grdDetails.Text = 0
            End If

            dtrow = Nothing
        Next
        ' The machine total and the sketch depend on the grid and on the bend type, so both are
        ' refreshed after loading.
        machcount()
        DrawLine()
        Return True
    End Function
    ''' <summary>
    ''' Loads the header and detail of the given line ID from VgetLineMst in one call, filling both
    ''' the text boxes and the grid. Here the first table is the header and the second the detail,
    ''' the opposite of how sgetLineMst is read. Each table marks an empty result with "NoRecords"
    ''' in its first cell. The toolbar is set to its edit and delete layout before loading, and Mode
    ''' is not changed.
    ''' </summary>
    Public Function Displayfromlineassign(ByVal lineid As Integer)
        ToolbarWhenEditOrDelete(tbrGeneral)
        Dim objxml As New Xml.XmlDocument
        Dim strsql As String
        Dim GD As DataSet
        Dim pvarLineId As WovenServ.SqlParameter, pvararrparam() As WovenServ.SqlParameter
        Try
            pvarLineId = New WovenServ.SqlParameter
            pvarLineId.ParameterName = "@LineId"
            pvarLineId.Value = Val(lineid)
            pvarLineId.DbType = WovenServ.DbType.Int32
            ReDim pvararrparam(0)
            pvararrparam(0) = pvarLineId
            If obj Is Nothing Then
                obj = New WovenService
            End If
            strsql = obj.FillDatasetFromProcedure("VgetLineMst", pvararrparam).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return False
        End Try

        objxml.LoadXml(strsql)
        GD = cnvtToDs(objxml)

        ' The first cell of the first row is compared with "NoRecords"; any other value means a
        ' real header row.
        If GD.Tables(0).Rows(0)(0) <> "NoRecords" Then
            tbLineName.Tag = GD.Tables(0).Rows(0)("lineid")
            tbLineName.Text = GD.Tables(0).Rows(0)("linename")
            tbUnitID.Tag = GD.Tables(0).Rows(0)("Unitid")
            tbUnitID.Text = GD.Tables(0).Rows(0)("accname")
            tbFloor.Text = GD.Tables(0).Rows(0)("Floor")
            tbMachPerCol.Text = GD.Tables(0).Rows(0)("machpercol")
            tbBendType.Text = GD.Tables(0).Rows(0)("Bendtype")
            TblineCapacity.Text = GD.Tables(0).Rows(0)("linecapacity")

        End If
        If GD.Tables(1).Rows(0)(0) <> "NoRecords" Then
            Dim dtrow As DataRow
            For intRow As Integer = 0 To GD.Tables(1).Rows.Count - 1
                dtrow = GD.Tables(1).Rows(intRow)
                ' MaxRows is set to the detail row count, so the grid ends with exactly one row
                ' per detail row.
                grdDetails.MaxRows = GD.Tables(1).Rows.Count
                grdDetails.Row = intRow + 1

                grdDetails.Col = DCol.MachineID
                grdDetails.CellTag = dtrow("MachineID")
                grdDetails.Text = dtrow("MachineName")

                grdDetails.Col = DCol.operationId
                grdDetails.CellTag = dtrow("OperationID")
                grdDetails.Text = dtrow("Operation")

                grdDetails.Col = DCol.MachineType
                grdDetails.Text = dtrow("MachineType")

                grdDetails.Col = DCol.Target
                grdDetails.Text = dtrow("Target")

                grdDetails.Col = DCol.Owner
                grdDetails.Text = dtrow("owner")

                grdDetails.Col = DCol.Active
                If dtrow("Active") = "Y" Then
                    grdDetails.Text = 1
                Else
                    grdDetails.Text = 0
                End If
                dtrow = Nothing
            Next
            ' The recount and redraw run only when detail rows were loaded.
            machcount()
            DrawLine()
        End If
    End Function

    ''' <summary>
    ''' Handles lookups and clearing inside the grid. Key codes 112 to 122 are F1 to F11 and are
    ''' passed to KeyManipulations as form shortcuts. On the machine columns the search key always
    ''' opens the machine lookup, Enter opens it only when the type cell is empty, and Delete or
    ''' Backspace clears type and machine. On the operation column the search key, or Enter with no
    ''' operation ID, opens the operation lookup, and Delete or Backspace clears operation, type and
    ''' machine. The machine total is recounted after every non-function key.
    ''' </summary>
    Private Sub grdDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        intcurRow = grdDetails.ActiveRow
        intCurCol = grdDetails.ActiveCol
        Dim StrCurItemID As String
        If e.keyCode >= 112 And e.keyCode <= 122 Then
            Dim arg As New KeyEventArgs(CType(e.keyCode, System.Windows.Forms.Keys))
            KeyManipulations(sender, arg)
        Else
            With grdDetails
                If intCurCol = DCol.MachineID Or intCurCol = DCol.MachineType Then
                    ' 13 is the Enter key code.
                    If e.keyCode = SearchKey Or e.keyCode = 13 Then
                        .Row = intcurRow
                        .Col = DCol.MachineType
                        StrCurItemID = Trim(.Text)
                        If e.keyCode = SearchKey Then
                            MachineMstHelp()
                        ElseIf StrCurItemID = "" And e.keyCode = 13 Then
                            MachineMstHelp()
                        End If

                    ElseIf e.keyCode = Keys.Delete Or e.keyCode = Keys.Back Then
                        .Row = intcurRow
                        .Col = DCol.MachineType
                        .Text = ""
                        .CellTag = 0
                        .Col = DCol.MachineID
                        .Text = ""
                        .CellTag = 0
                    End If
                ElseIf intCurCol = DCol.operationId Then
                    .Row = intcurRow
                    .Col = DCol.operationId
                    If e.keyCode = SearchKey Then
                        OperationMstHelp()
                    ElseIf e.keyCode = Keys.Enter And Val(.CellTag) = 0 Then
                        OperationMstHelp()
                    ElseIf e.keyCode = Keys.Delete Or e.keyCode = Keys.Back Then
                        ' Clearing the operation also clears the machine, because OperationMstHelp
                        ' filled them together.
                        .Row = intcurRow
                        .Text = ""
                        .CellTag = 0
                        .Col = DCol.MachineType
                        .Text = ""
                        .CellTag = 0
                        .Col = DCol.MachineID
                        .Text = ""
                        .CellTag = 0
                    End If
                End If
            End With
            machcount()
        End If
    End Sub

    ''' <summary>
    ''' Counts the grid rows whose column 2 (MachineID) CellTag is non-zero and shows the total in
    ''' TxtTotMachine. For example, five rows of which two have no machine give 3.
    ''' </summary>
    Sub machcount()
        Dim totalval, intVal As Integer


        totalval = 0
        With grdDetails
            For ilRowCnt As Integer = 1 To grdDetails.MaxRows
                .Row = ilRowCnt
                .Col = 2
                If Val(.CellTag) = 0 Then Continue For
                totalval = totalval + 1
            Next
        End With
        TxtTotMachine.Text = totalval

    End Sub

    ''' <summary>
    ''' Enter or the search key opens the line lookup. In New mode Enter only moves focus to the
    ''' bend type, because LineMstHelp returns False at once in that mode, and the search key does
    ''' nothing. A successful lookup returns the form to browse state with Mode "Edit".
    ''' </summary>
    Private Sub tbLineName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbLineName.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = SearchKey Then
            If Mode = "New" And e.KeyCode = Keys.Enter Then
                tbBendType.Focus()
            ElseIf Mode = "New" Then
                Exit Sub
            End If
            If LineMstHelp(tbLineName.Text) Then
                Disable()
                tbLineName.Enabled = True
                Mode = "Edit"
                ToolbarWhenEditOrDelete(tbrGeneral)
            End If
            tbBendType.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Emptying the name drops the stored ID to 0, so a later Display, Delete or edit-mode Save no
    ''' longer targets the previous line.
    ''' </summary>
    Private Sub tbLineName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLineName.TextChanged
        If tbLineName.Text = "" Then
            tbLineName.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' The search key, or Enter with no unit chosen, opens the unit search. Enter with a unit
    ''' chosen moves to the line name. Delete clears both the name and the ID.
    ''' </summary>
    Private Sub tbUnitID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbUnitID.KeyDown
        If e.KeyCode = SearchKey Then
            UnitHelp()
        ElseIf e.KeyCode = Keys.Enter And Val(tbUnitID.Tag) = 0 Then
            UnitHelp()
        ElseIf e.KeyCode = Keys.Enter And Not (Val(tbUnitID.Tag) = 0) Then
            tbLineName.Focus()
        ElseIf e.KeyCode = Keys.Delete Then
            tbUnitID.Text = ""
            tbUnitID.Tag = 0
        End If

    End Sub

    ''' <summary>
    ''' Draws 12 numbered boxes in a U on pb1. Boxes 1 to 6 go down the left column at x 10 (y 0, 20
    ''' ... 100), box 7 sits at x 50 on the bottom row (y 100), and boxes 8 to 12 climb the right
    ''' column (y 80 ... 0). The count is fixed at 12 and does not read tbMachPerCol or the grid.
    ''' Drawing goes straight to the control without clearing it, so DrawLine clears first.
    ''' </summary>
    Public Sub DrawULine()
        Dim grph As System.Drawing.Graphics = pb1.CreateGraphics()
        Dim rectsize As Long
        Dim h As Long
        Dim s As Long
        Dim p As Integer
        Dim drawFont As New Font("verdana", 8.5, FontStyle.Regular)
        h = -20
        rectsize = 12
        For p = 1 To rectsize
            ' Integer division gives 6 for the half point; on the way down h rises by 20 before
            ' each box, starting from -20 so that box 1 lands at 0.
            If p <= rectsize \ 2 Then
                h = h + 20
                s = 10
            End If
            ' Box 7 only changes column, keeping the bottom row, which turns the U.
            If p = (rectsize \ 2) + 1 Then
                s = 50
            End If
            If p > (rectsize \ 2) + 1 Then
                h = h - 20
                s = 50
            End If
            If p > 9 Then
                ' Two-digit labels start 4 pixels further left so they stay centred in their box.
                grph.DrawString(p.ToString(), drawFont, System.Drawing.Brushes.Maroon, CType((s - 4), Single), CType(h, Single))
            Else
                grph.DrawString(p.ToString(), drawFont, System.Drawing.Brushes.Maroon, CType(s, Single), CType(h, Single))
            End If
            ' Each 20 by 15 box starts 7 pixels left of its label's x position, so the number sits
            ' inside it.
            grph.DrawRectangle(Pens.DarkBlue, s - 7, h, 20, 15) 'Vertical line1 

        Next p
        drawFont.Dispose()
        grph.Dispose()

    End Sub

    ''' <summary>
    ''' Draws 12 numbered boxes in a zigzag: odd boxes start a new row at x 10 and even boxes sit
    ''' beside them at x 50. For example, box 1 is at (10, 0), box 2 at (50, 0), box 3 at (10, 20),
    ''' and box 12 at (50, 100).
    ''' </summary>
    Public Sub DrawZLine()
        Dim grph As System.Drawing.Graphics = pb1.CreateGraphics()
        Dim rectsize, h, s As Long
        Dim p As Integer
        Dim drawFont As New Font("verdana", 8.5, FontStyle.Regular)
        h = -20
        rectsize = 12
        For p = 1 To rectsize
            ' Only odd boxes move down a row, so each pair shares one y position.
            If p Mod 2 = 0 Then
                s = 50
            Else
                h = h + 20
                s = 10
            End If

            If p > 9 Then
                grph.DrawString(p.ToString(), drawFont, System.Drawing.Brushes.Maroon, CType((s - 4), Single), CType(h, Single))
            Else
                grph.DrawString(p.ToString(), drawFont, System.Drawing.Brushes.Maroon, CType(s, Single), CType(h, Single))
            End If
            grph.DrawRectangle(Pens.Black, s - 7, h, 20, 15) 'Vertical line1 
        Next
        drawFont.Dispose()
        grph.Dispose()
    End Sub

    ''' <summary>
    ''' Draws 12 numbered boxes in two columns that both run top to bottom: boxes 1 to 6 at x 10 and
    ''' y 0 to 100, then boxes 7 to 12 at x 50 and y 0 to 100.
    ''' </summary>
    Public Sub DrawNLine()
        Dim grph As System.Drawing.Graphics = pb1.CreateGraphics()
        Dim rectsize, h, s As Long
        Dim p As Integer
        Dim drawFont As New Font("verdana", 8.5, FontStyle.Regular)
        h = -20
        rectsize = 12
        s = 10
        For p = 1 To rectsize
            If p <= rectsize \ 2 Then
                h = h + 20
            End If
            ' Box 7 jumps back to the top of the second column instead of continuing from the
            ' bottom as in the U layout.
            If p = (rectsize \ 2) + 1 Then
                h = 0
                s = 50
            End If
            If p > (rectsize \ 2) + 1 Then
                h = h + 20
            End If
            If p > 9 Then
                grph.DrawString(p.ToString(), drawFont, System.Drawing.Brushes.Maroon, CType((s - 4), Single), CType(h, Single))
            Else
                grph.DrawString(p.ToString(), drawFont, System.Drawing.Brushes.Maroon, CType(s, Single), CType(h, Single))
            End If

            grph.DrawRectangle(Pens.Blue, s - 7, h, 20, 15) 'Vertical 
        Next p
        drawFont.Dispose()
        grph.Dispose()

    End Sub

    ''' <summary>
    ''' Clears pb1 and draws the layout named by the bend type text; any text other than "U BEND",
    ''' "N BEND" or "Z BEND" leaves the box empty. The label always shows the current bend type
    ''' text.
    ''' </summary>
    Public Sub DrawLine()
        Dim grph As System.Drawing.Graphics = pb1.CreateGraphics()
        ' The clear must come before the layout routine, because each layout routine draws onto
        ' what is already there.
        grph.Clear(pb1.BackColor)
        lbltype.Text = tbBendType.Text
        Select Case tbBendType.Text
            Case "U BEND"
                DrawULine()
            Case "N BEND"
                DrawNLine()
            Case "Z BEND"
                DrawZLine()
        End Select
        grph.Dispose()
    End Sub

    Private Sub tbBendType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBendType.SelectedIndexChanged
        DrawLine()
    End Sub

    Private Sub tbBendType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBendType.SelectedValueChanged
        DrawLine()
    End Sub

    ''' <summary>
    ''' Drawing done through CreateGraphics is lost when a control repaints, so the paint handlers
    ''' redraw the sketch each time.
    ''' </summary>
    Private Sub frmline_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        DrawLine()
    End Sub

    Private Sub frmline_MaximumSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MaximumSizeChanged
        DrawLine()
    End Sub

    ''' <summary>
    ''' Allows only digits and Backspace in the machines-per-column box. And binds tighter than Or,
    ''' so the test reads as "a digit, or Backspace".
    ''' </summary>
    Private Sub tbMachPerCol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbMachPerCol.KeyPress
        If e.KeyChar >= "0" And e.KeyChar <= "9" Or e.KeyChar = Chr(8) Then
        Else
            e.Handled = True
        End If
        ' The text checked here is the box's content before this key is applied.
        If sender.text <> "" Then
            If Not IsNumeric(sender.text) Or Val(sender.text) < 0 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub tbBendType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbBendType.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbMachPerCol.Focus()
        End If
    End Sub

    Private Sub tbMachPerCol_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbMachPerCol.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbFloor.Focus()
        End If
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        DrawLine()
    End Sub

    Private Sub pb1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pb1.Paint
        DrawLine()
    End Sub

    ''' <summary>
    ''' Adds one row to the grid while it is enabled. When the active row is the last one, a row is
    ''' appended at the end. Otherwise MaxRows grows by one and one row is inserted at the active
    ''' row. For example, five rows with row 2 active become six rows with a blank row at 2 and the
    ''' old rows 2 to 5 at 3 to 6.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
        If Not grdDetails.Enabled Then Exit Sub
        If grdDetails.ActiveRow = grdDetails.MaxRows Then
            grdDetails.MaxRows = grdDetails.MaxRows + 1
            machcount()
        Else
            grdDetails.MaxRows = grdDetails.MaxRows + 1
            grdDetails.InsertRows(grdDetails.ActiveRow, 1)
            grdDetails.Row = grdDetails.ActiveRow
            grdDetails.Focus()
            machcount()
        End If
    End Sub

    ''' <summary>
    ''' Removes the active row through Delete_Row, then shrinks MaxRows by one and recounts
    ''' machines; nothing happens on an empty or disabled grid.
    ''' </summary>
    Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColorSub.Click
        If Not grdDetails.Enabled Then Exit Sub
        If grdDetails.MaxRows = 0 Then Exit Sub
        Delete_Row(grdDetails.ActiveRow, grdDetails, 1)
        grdDetails.MaxRows = grdDetails.MaxRows - 1
        grdDetails.Row = grdDetails.ActiveRow
        grdDetails.Focus()
        machcount()
    End Sub

    Private Sub LblMachName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMachName.Click
        UnitHelp()
    End Sub

    ''' <summary>
    ''' Opens the garment lookup, limited to garments that have process records, stores the chosen
    ''' garment's ID and name, then loads its machine list into the grid and recounts. An empty
    ''' HelpDT or an exception returns False and leaves the grid as it was.
    ''' </summary>
    Public Function EditGarmentHelp(Optional ByVal Start As String = "") As Boolean
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "GarmentID"
        StrColName(1) = "Garment"
        StrColCap(0) = "ID"
        StrColCap(1) = "Garment Desc"
        StrColWidth(0) = 0
        StrColWidth(1) = 120
        HelpQry = "Select Distinct A.GarmentID ,B.Garment From tblGarmentProcess A ,tblGarmentMst B Where A.GarmentID = B.GarmentID  "
        Dim ObjHelp As New frmHelp
        Dim strErrMsg As String

        ' The starting text is passed to the dialog as its default search text.
        If ObjHelp.PopulateControls(1, "Garment  Help  ", 1, Start, True) = True Then ObjHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                txtGarDesc.Tag = Trim(HelpDT.Rows(0)(0))
                txtGarDesc.Text = Trim(HelpDT.Rows(0)(1))
                DisplayGOP()
                machcount()
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens the time study lookup and stores the chosen time study ID. The box shows garment and
    ''' style joined by a slash; for example, garment "Shirt" and style "S1" show as "Shirt/S1". The
    ''' grid is then loaded from that time study and recounted. An empty HelpDT or an exception
    ''' returns False.
    ''' </summary>
    Public Function EditGarmentTimestudyHelp(Optional ByVal Start As String = "") As Boolean
        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)
        StrColName(0) = "timestudyid"
        StrColName(1) = "GarmentID"
        StrColName(2) = "Garment"
        StrColName(3) = "style"
        StrColCap(0) = "Timestudy ID"
        StrColCap(1) = "Garment ID"
        StrColCap(2) = "Garment"
        StrColCap(3) = "Style"
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 200
        StrColWidth(3) = 120
        HelpQry = "Select A.timestudyid,B.GarmentID ,B.Garment,A.style From tbltimeandstudyhdr A ,tblGarmentMst B Where A.GarmentID = B.GarmentID  "
        Dim ObjHelp As New frmHelp
        Dim strErrMsg As String

        If ObjHelp.PopulateControls(2, "Garment  Help  ", 1, Start, True) = True Then ObjHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' The Tag keeps the time study ID, which DisplayGOPTimeStudy sends as
                ' @TimestudyID.
                txtGarmentTS.Tag = Trim(HelpDT.Rows(0)("timestudyid"))
                txtGarmentTS.Text = Trim(HelpDT.Rows(0)("Garment")) & "/" & Trim(HelpDT.Rows(0)("Style"))
                DisplayGOPTimeStudy()
                machcount()
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Enter or the search key opens the garment lookup using the typed text as the starting
    ''' search.
    ''' </summary>
    Private Sub txtGarDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = SearchKey Then
            EditGarmentHelp(txtGarDesc.Text)
        End If
    End Sub

    Private Sub lblgarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblgarment.Click
        ' The label opens the lookup only in edit state, because Enable and Disable switch
        ' txtGarDesc's Enabled flag.
        If txtGarDesc.Enabled = True And txtGarDesc.ReadOnly = False Then
            EditGarmentHelp(txtGarDesc.Text)
        End If
    End Sub

    Private Sub Panel3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint
        DrawLine()
    End Sub

    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        DrawLine()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' This gate checks txtGarDesc, not txtGarmentTS; Enable and Disable switch both boxes
        ' together.
        If txtGarDesc.Enabled = True And txtGarDesc.ReadOnly = False Then
            EditGarmentTimestudyHelp()
        End If
    End Sub


    ''' <summary>
    ''' Only the row number is stored; ButPast reads that row's cells when pasting, so edits made in
    ''' between are pasted too.
    ''' </summary>
    Private Sub ButCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCopy.Click
        With grdDetails
            .Row = .ActiveRow
            copyRow = .Row
        End With
    End Sub

    ''' <summary>
    ''' Pastes the row recorded by ButCopy txtCopytimes times, starting at the active row. The
    ''' copies overwrite rows from the active row onward rather than pushing them down, and MaxRows
    ''' grows by the copy count. For example, with 5 rows, row 3 active and a count of 2, MaxRows
    ''' becomes 7 and rows 3 and 4 hold the copy.
    ''' </summary>
    Private Sub ButPast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPast.Click
        Dim strGarmnetOper, strMachineType, strMachineName, strOwner As String
        Dim intdefaultTarget, intMachineTypeId, intMachineId, intOperationId, intActive As Integer
        With grdDetails

            ' All values are read from the source row before any row is written, so pasting over
            ' the source row itself still copies its original values.
            .Row = copyRow
            .Col = 1
            strMachineType = Trim(.Text)
            intMachineTypeId = Val(.CellTag)

            .Col = 2
            strMachineName = Trim(.Text)
            intMachineId = Val(.CellTag)

            .Col = 3
            strGarmnetOper = Trim(.Text)
            intOperationId = Val(.CellTag)

            .Col = 5
            strOwner = Trim(.Text)

            .Col = DCol.Target
            intdefaultTarget = Val(.Text)

            .Col = DCol.Active
            intActive = Val(.Text)

            ' Each branch adds the same amount, so MaxRows grows by the copy count whatever the
            ' comparison finds.
            If Val(txtCopytimes.Text) > .MaxRows Then
                .MaxRows = .MaxRows + Val(txtCopytimes.Text)
            ElseIf Val(txtCopytimes.Text) > .ActiveRow Then
                .MaxRows = .MaxRows + Val(txtCopytimes.Text)
            ElseIf .ActiveRow >= Val(txtCopytimes.Text) Then
                .MaxRows = .MaxRows + Val(txtCopytimes.Text)
            End If


            ' Each pass writes Row ActiveRow + n, so rows from the active row onward are
            ' overwritten in turn.
            For ilntUTimes As Integer = 0 To Val(txtCopytimes.Text) - 1
                .Row = .ActiveRow + ilntUTimes

                .Col = 1
                .Text = strMachineType
                .CellTag = intMachineTypeId

                .Col = 2
                .Text = strMachineName
                .CellTag = intMachineId

                .Col = 3
                .Text = strGarmnetOper
                .CellTag = intOperationId

                .Col = 5
                .Text = strOwner
                .Col = DCol.Target
                .Text = intdefaultTarget
                .Col = DCol.Active
                .Text = intActive
            Next ilntUTimes

        End With
        ' Pasted rows carry machine IDs, so the total is recounted.
        machcount()
    End Sub

    ''' <summary>
    ''' Enter moves from floor to the grid, continuing the Enter chain from bend type to machines
    ''' per column to floor.
    ''' </summary>
    Private Sub tbFloor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFloor.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.grdDetails.Focus()
        End If
    End Sub

    ''' <summary>
    ''' For the listed key codes, a Ctrl press (shift value 2) is rebuilt as a form key with the
    ''' Control modifier, 131072 being Keys.Control, and passed to frmline_KeyDown. That handler
    ''' reacts only to Ctrl+Enter, so among these keys only Ctrl+Enter has an effect, moving focus
    ''' to the toolbar.
    ''' </summary>
    Private Sub grdDetails_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyUpEvent) Handles grdDetails.KeyUpEvent
        Select Case e.keyCode
            Case 113, 73, 82, 69, 88, 65, 13 ' New , edit, help, delete key

                If e.shift = 2 Then
                    Dim arg As New KeyEventArgs(CType(131072 + e.keyCode, System.Windows.Forms.Keys))
                    frmline_KeyDown(sender, arg)
                End If

                If e.shift = 1 Then
                    Dim arg As New KeyEventArgs(CType(65536 + e.keyCode, System.Windows.Forms.Keys))
                End If

                If e.shift = 4 Then
                    Dim arg As New KeyEventArgs(CType(262144 + e.keyCode, System.Windows.Forms.Keys))
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Ctrl+Enter moves focus to the toolbar; every other key is ignored here.
    ''' </summary>
    Private Sub frmline_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control = True And Asc(UCase(Chr(e.KeyCode))) = 13 Then
            tbrGeneral.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fetches the current line from sgetLineMst and writes an HTML report to Report.html under the
    ''' common application data path, then opens it in frmReports. The header table is read from the
    ''' second result table when there are two, otherwise from the first; the machine table is added
    ''' only when there are two tables. Without a unit ID greater than 0 no HTML is built and "No
    ''' Records Found" is shown instead.
    ''' </summary>
    Private Sub printlinemaster()
        Dim objWriter As System.IO.StreamWriter
        Dim objfile As System.IO.FileStream
        Dim strGroupHTML As String, objXml As New Xml.XmlDocument
        Dim strsql As String, GD As DataSet
        Dim intCtr As Integer, lngTotal As Long
        Dim objReport As frmReports
        Dim objXml1 As New Xml.XmlDocument
        Dim pvarLineId As WovenServ.SqlParameter, pvararrparam() As WovenServ.SqlParameter
        Try
            pvarLineId = New WovenServ.SqlParameter
            pvarLineId.ParameterName = "@LineId"
            pvarLineId.Value = Val(tbLineName.Tag)
            pvarLineId.DbType = WovenServ.DbType.Int32
            ReDim pvararrparam(0)
            pvararrparam(0) = pvarLineId
            If obj Is Nothing Then
                obj = New WovenService
            End If
            strsql = obj.FillDatasetFromProcedure("sgetLineMst", pvararrparam).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        objXml.LoadXml(strsql)
        GD = cnvtToDs(objXml)
        Dim chk As Integer
        ' A line loaded through a lookup has a unit ID in this Tag; after ClearControls it is 0
        ' and the report is skipped.
        If tbUnitID.Tag > 0 Then
            If GD Is Nothing Then
                Exit Sub
            End If

            ' With two tables, the second holds the header and the first the machine rows,
            ' matching how Display reads the first table into the grid.
            If GD.Tables.Count = 2 Then
                chk = 1
            ElseIf GD.Tables.Count = 1 Then
                chk = 0
            End If

            Dim row As DataRow
            row = GD.Tables(chk).Rows(0)
            strGroupHTML = strGroupHTML + "<Html><Body><center>"
            strGroupHTML = strGroupHTML + "<Font Face='Courier New' size=4><u><b>Line Master</b></u></font></Center>"
            strGroupHTML = strGroupHTML + "<BR><TABLE border=1  align=center cellspacing = 0.5 height =5 width=80%  bordercolordark=white bordercolorlight=gray>"
            strGroupHTML = strGroupHTML + "<TR>"
            strGroupHTML = strGroupHTML + "<td Width = 80 align  = left><Font size = 2><B> Unit : </B></font></td>"
            strGroupHTML = strGroupHTML + "<td Width = 150 align  = left><Font size = 2> " & Trim(row("accname")) & " &nbsp;</font></td>"
            strGroupHTML = strGroupHTML + "<td Width = 100 align  = left><Font size = 2><B> Line Name : </B></font></td>"
            strGroupHTML = strGroupHTML + "<td Width = 80 align  = left><Font size = 2> " & Trim(row("linename")) & " &nbsp; </font></td>"
            strGroupHTML = strGroupHTML + "</TR>"

            strGroupHTML = strGroupHTML + "<TR>"
            strGroupHTML = strGroupHTML + "<td Width = 80 align  = left><Font size = 2><B> Line Type : </B></font></td>"
            strGroupHTML = strGroupHTML + "<td Width = 100 align  = left><Font size = 2> " & Trim(row("Bendtype")) & " &nbsp; </font></td>"
            strGroupHTML = strGroupHTML + "<td Width = 100 align  = left><Font size = 2><B> Mach Per Col :  </B></font></td>"
            strGroupHTML = strGroupHTML + "<td Width = 60 align  = left><Font size = 2> " & Trim(row("MachPercol")) & " &nbsp; </font></td>"
            strGroupHTML = strGroupHTML + "</TR>"

            strGroupHTML = strGroupHTML + "<TR>"
            strGroupHTML = strGroupHTML + "<td Width = 80 align  = left><Font size = 2><B> Floor </B></font></td>"
            strGroupHTML = strGroupHTML + "<td Width = 100 align  = left><Font size = 2>" & Trim(row("Floor")) & " &nbsp; </font></td>"
            strGroupHTML = strGroupHTML + "<td Width = 100 align  = left><Font size = 2><B> Line Capacity : </B></font></td>"
            strGroupHTML = strGroupHTML + "<td Width = 60 align  = left><Font size = 2> " & Trim(row("linecapacity")) & " &nbsp; </font></td>"
            strGroupHTML = strGroupHTML + "</TR>"
            strGroupHTML = strGroupHTML + "</TABLE>"
            row = Nothing
            If chk = 1 Then
                strGroupHTML = strGroupHTML + "<BR><TABLE border=1  align=center cellspacing = 0.5 height =5 width=80%  bordercolordark=white bordercolorlight=gray>"
                strGroupHTML = strGroupHTML + "<TR>"
                strGroupHTML = strGroupHTML + "<th Width = 30 align  = Center><Font size = 2> Sl.No </font></th>"
                strGroupHTML = strGroupHTML + "<th Width = 100 align  = Center><Font size = 2> Machine Type </font></th>"
                strGroupHTML = strGroupHTML + "<th Width = 100 align  = Center><Font size = 2> Machine Name</font></th>"
                strGroupHTML = strGroupHTML + "<th Width = 150 align  = Center><Font size = 2> Operation </font></th>"
                strGroupHTML = strGroupHTML + "</TR>"

                For intCtr = 0 To GD.Tables(0).Rows.Count - 1
                    strGroupHTML = strGroupHTML + "<TR>"
                    row = GD.Tables(0).Rows(intCtr)

                    ' Sl.No is the row's position in the result plus one, not the stored SlNo
                    ' value.
                    strGroupHTML = strGroupHTML + "<td Width = 30><Font size = 2> " & intCtr + 1 & " &nbsp;</font></td>"
                    strGroupHTML = strGroupHTML + "<td Width = 100><Font size = 2> " & Trim(row("MachineType")) & " &nbsp;</font></td>"
                    strGroupHTML = strGroupHTML + "<td Width = 100><Font size = 2> " & Trim(row("MachineName")) & " &nbsp;</font></td>"
                    strGroupHTML = strGroupHTML + "<td Width = 150><Font size = 2> " & Trim(row("Operation")) & " &nbsp;</font></td>"

                    row = Nothing
                    strGroupHTML = strGroupHTML + "</TR>"

                Next

                strGroupHTML = strGroupHTML + "</TABLE>"
                strGroupHTML = strGroupHTML + "</Body></Html>"
            End If
        End If
        ' The HTML stays empty only when the unit check above failed.
        If Trim(strGroupHTML) = "" Then
            MsgBox("No Records Found", MsgBoxStyle.Information, "Hours Details Reports")
        Else
            ' FileMode.Create replaces the previous report file on every print.
            objfile = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            objWriter = New System.IO.StreamWriter(objfile)
            objWriter.Write(strGroupHTML)
            objWriter.Close()
            objfile.Close()
            objReport = New frmReports
            objReport.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            objReport.Show()
        End If
    End Sub

    Private Sub frmline_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub grdDetails_Advance(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles grdDetails.Advance

    End Sub

    ''' <summary>
    ''' F2 always opens the time study lookup; Enter opens it only when no time study is chosen.
    ''' Backspace resets the ID to 0, so the next Enter opens the lookup again.
    ''' </summary>
    Private Sub txtGarmentTS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarmentTS.KeyDown
        If e.KeyCode = Keys.F2 Then
            EditGarmentTimestudyHelp(txtGarmentTS.Text)
        ElseIf e.KeyCode = Keys.Enter Then
            If Val(txtGarmentTS.Tag) = 0 Then
                EditGarmentTimestudyHelp(txtGarmentTS.Text)
            End If
        ElseIf e.KeyCode = Keys.Back Then
            txtGarmentTS.Tag = 0
        End If
    End Sub

    Private Sub LblMachineType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMachineType.Click

    End Sub
End Class
