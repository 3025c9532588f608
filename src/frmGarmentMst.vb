' Maintains garment master records: a garment name, a type chosen by four radio buttons, a
' division picked from a combo, and two grids of linked component IDs, one for 'C' rows and one
' for 'M' rows. The OpType field ("New", "Edit", "Delete", or empty for viewing) steers the
' toolbar handler, the lookups and the save. rGarmentSave sends a two-table DataSet to
' WovenService and resets the form through Init when it succeeds. GarmentHelp and Retrieve load a
' garment by calling GarmentMstRet and splitting its rows between the grids by Ctype. Each grid
' keeps the component name as cell text and the component ID as the CellTag of column
' COLCOMPONENT, and a zero or empty tag marks a row as empty everywhere. RepPrint writes an HTML
' list to Report.html, and the Print handlers open it only if blnReportDone was set.
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility

Public Class frmGarmentMst
    ''' <summary>
    ''' Grid column that holds both the component name (cell text) and its numeric ID (CellTag) in
    ''' both grids.
    ''' </summary>
    Private Const COLCOMPONENT = 1
    ''' <summary>
    ''' Current mode: "New", "Edit", "Delete", or empty for view mode. rGarmentSave takes this field
    ''' ByRef, so anything that method or Init assigns lands here.
    ''' </summary>
    Private OpType As String
    ''' <summary>
    ''' One-letter garment type (W, K, L or O) sent as the Type column. rGarmentSave recomputes it
    ''' from the radio buttons before each save.
    ''' </summary>
    Private StrType As String
    ''' <summary>
    ''' Set by RepPrint only after Report.html has been fully written. The Print handlers check it
    ''' before opening the report form.
    ''' </summary>
    Private blnReportDone As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Fills the division combo from tblDivMst in DivID order. Each item's text is the upper-cased
    ''' division name and its ItemData is the DivId. rGarmentSave reads that DivId back through
    ''' GetItemData, and GarmentHelp looks items up by upper-cased name.
    ''' </summary>
    Private Sub LoadGender()
        Dim pobjWovenNew As New WovenServ.WovenService
        Dim pSSQL, pstrData As String
        Dim dtrList As New DataSet
        Dim prow As DataRow
        pSSQL = " Select Division ,DivId from tblDivMst Order by DivID"
        pstrData = pobjWovenNew.ExecuteQuery(Trim(pSSQL)).OuterXml
        dtrList = GetDataSet(pstrData, "")
        ' If the returned DataSet has no tables, nothing happens. If it has an empty first table,
        ' a message is shown and the combo keeps whatever items it already had.
        If dtrList.Tables.Count <> 0 Then
            If dtrList.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            cmbGender.Items.Clear()
            For Each prow In dtrList.Tables(0).Rows
                cmbGender.Items.Add(UCase(Trim(prow("Division"))))
                VB6.SetItemData(cmbGender, cmbGender.Items.Count - 1, CInt(prow("DivId")))
            Next
            If cmbGender.Items.Count > 0 Then
                cmbGender.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lookup for the first grid. If the row already carries a non-zero component ID, it only moves
    ''' the cursor down a row. Otherwise it opens the component search with the typed text and
    ''' stores the chosen name and ID. It works only in "New" or "Edit" mode.
    ''' </summary>
    Private Sub ComponentHelp(ByVal lngActiveRow As Long)
        Dim objComponent As clsGblSearch
        Dim strComponentName As String
        Dim strCompType As String
        If OpType = "New" Or OpType = "Edit" Then
            objComponent = New clsGblSearch
            Dim typComponent As clsGblSearch.ComponentType
            Dim sprGridComponent As AxFPSpread.AxvaSpread
            sprGridComponent = grdDetails
            sprGridComponent.Row = lngActiveRow
            sprGridComponent.Col = COLCOMPONENT
            ' A non-zero tag means the row is already filled. Enter or F2 then acts as "next row",
            ' growing the grid by one when the cursor is on its last row.
            If Val(sprGridComponent.CellTag) <> 0 Then
                If sprGridComponent.ActiveRow = sprGridComponent.MaxRows Then
                    sprGridComponent.MaxRows = sprGridComponent.MaxRows + 1
                End If
                sprGridComponent.Row = sprGridComponent.ActiveRow + 1
                sprGridComponent.Col = COLCOMPONENT
                sprGridComponent.SetActiveCell(COLCOMPONENT, sprGridComponent.Row)
                sprGridComponent.Action = FPSpread.ActionConstants.ActionActiveCell
                sprGridComponent.Focus()
                Exit Sub
            End If
            ' The type code is passed with its single quotes included. 'C' limits the search to
            ' the first grid's kind of component.
            strCompType = "'C'"
            ' GetComponentId passes the IDs already in the grid, so the search gets the current
            ' selections as a comma list alongside the typed text.
            typComponent = objComponent.ComponentMaster(Trim(sprGridComponent.Text), GetComponentId(), False, 0, strCompType)
            If typComponent.Ret = True Then
                sprGridComponent.Row = lngActiveRow
                sprGridComponent.Col = COLCOMPONENT
                sprGridComponent.Text = Trim(typComponent.Component)
                ' The ID goes through Val and CStr, so the tag always holds a plain number string
                ' such as "12".
                sprGridComponent.CellTag = CStr(Val(typComponent.ComponentId))
                If sprGridComponent.ActiveRow = sprGridComponent.MaxRows Then
                    sprGridComponent.MaxRows = sprGridComponent.MaxRows + 1
                End If
                sprGridComponent.Row = sprGridComponent.ActiveRow + 1
                sprGridComponent.Col = COLCOMPONENT
                sprGridComponent.SetActiveCell(COLCOMPONENT, sprGridComponent.Row)
                sprGridComponent.Action = FPSpread.ActionConstants.ActionActiveCell
                sprGridComponent.Focus()
            End If
            sprGridComponent = Nothing
            objComponent = Nothing
            typComponent = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as ComponentHelp, but for the second grid. It uses type 'M' and excludes the IDs
    ''' gathered by GetComponentId1.
    ''' </summary>
    Private Sub ComponentHelp1(ByVal lngActiveRow As Long)
        Dim objComponent As clsGblSearch
        Dim strComponentName As String
        Dim strCompType As String
        If OpType = "New" Or OpType = "Edit" Then
            objComponent = New clsGblSearch
            Dim typComponent As clsGblSearch.ComponentType
            Dim sprGridComponent As AxFPSpread.AxvaSpread
            sprGridComponent = grddetails1
            sprGridComponent.Row = lngActiveRow
            sprGridComponent.Col = COLCOMPONENT
            If Val(sprGridComponent.CellTag) <> 0 Then
                If sprGridComponent.ActiveRow = sprGridComponent.MaxRows Then
                    sprGridComponent.MaxRows = sprGridComponent.MaxRows + 1
                End If
                sprGridComponent.Row = sprGridComponent.ActiveRow + 1
                sprGridComponent.Col = COLCOMPONENT
                sprGridComponent.SetActiveCell(COLCOMPONENT, sprGridComponent.Row)
                sprGridComponent.Action = FPSpread.ActionConstants.ActionActiveCell
                sprGridComponent.Focus()
                Exit Sub
            End If
            strCompType = "'M'"
            typComponent = objComponent.ComponentMaster(Trim(sprGridComponent.Text), GetComponentId1(), False, 0, strCompType)
            If typComponent.Ret = True Then
                sprGridComponent.Row = lngActiveRow
                sprGridComponent.Col = COLCOMPONENT
                sprGridComponent.Text = Trim(typComponent.Component)
                sprGridComponent.CellTag = CStr(Val(typComponent.ComponentId))
                If sprGridComponent.ActiveRow = sprGridComponent.MaxRows Then
                    sprGridComponent.MaxRows = sprGridComponent.MaxRows + 1
                End If
                sprGridComponent.Row = sprGridComponent.ActiveRow + 1
                sprGridComponent.Col = COLCOMPONENT
                sprGridComponent.SetActiveCell(COLCOMPONENT, sprGridComponent.Row)
                sprGridComponent.Action = FPSpread.ActionConstants.ActionActiveCell
                sprGridComponent.Focus()
            End If
            sprGridComponent = Nothing
            objComponent = Nothing
            typComponent = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Builds a comma-separated list of the non-zero component IDs in the first grid, in row order.
    ''' For example, tags "12", "", "7" give "12,7," and then the trailing comma is cut to "12,7".
    ''' With no tagged rows the result stays Nothing.
    ''' </summary>
    Private Function GetComponentId() As String
        Dim lngRowCtr As Integer
        Dim strComponent As String
        Dim strComponentId As String
        With grdDetails
            For lngRowCtr = 1 To grdDetails.MaxRows
                grdDetails.Row = lngRowCtr
                grdDetails.Col = COLCOMPONENT
                If Val(grdDetails.CellTag) <> 0 Then
                    strComponentId = strComponentId + CStr(Val(CStr(grdDetails.CellTag))) & ","
                End If
            Next
        End With
        If Trim(strComponentId) <> "" Then
            ' The working string holds only digits and commas, so trimming does not change its
            ' length, and Len minus one removes just the final comma.
            GetComponentId = Strings.Left(Trim(strComponentId), Len(strComponentId) - 1)
        End If
        GetComponentId = GetComponentId
    End Function

    ''' <summary>
    ''' Same comma list as GetComponentId, but built from the second grid's tags.
    ''' </summary>
    Private Function GetComponentId1() As String
        Dim lngRowCtr As Integer
        Dim strComponent As String
        Dim strComponentId As String
        With grddetails1
            For lngRowCtr = 1 To grddetails1.MaxRows
                grddetails1.Row = lngRowCtr
                grddetails1.Col = COLCOMPONENT
                If Val(grddetails1.CellTag) <> 0 Then
                    strComponentId = strComponentId + CStr(Val(CStr(grddetails1.CellTag))) & ","
                End If
            Next
        End With
        If Trim(strComponentId) <> "" Then
            GetComponentId1 = Strings.Left(Trim(strComponentId), Len(strComponentId) - 1)
        End If
        GetComponentId1 = GetComponentId1
    End Function

    ''' <summary>
    ''' Empties the tag of the active row's first cell when that cell's text is blank, so the row no
    ''' longer counts as holding a component.
    ''' </summary>
    Private Sub grdDetails_KeyUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyUpEvent)
        With grdDetails
            .Row = .ActiveRow
            .Col = 1
            If Len(Trim(.Text)) = 0 Then
                .CellTag = ""
            End If
        End With
    End Sub

    ''' <summary>
    ''' The flag means "lock": True makes the garment name read-only and passes True to BlockGrid
    ''' for both grids, and False opens them for editing.
    ''' </summary>
    Private Sub Ena_Dis(ByVal Ena As Boolean)
        txtGarment.ReadOnly = Ena
        BlockGrid(grdDetails, Ena)
        BlockGrid(grddetails1, Ena)
    End Sub

    ''' <summary>
    ''' Setting MaxRows to 0 and then to 15 throws away every existing row and leaves 15 blank ones.
    ''' clearTag then blanks the ID tags of those rows and of the garment name.
    ''' </summary>
    Private Sub ClearText()
        cmbGender.SelectedIndex = 0
        txtGarment.Clear()
        grdDetails.MaxRows = 0
        grdDetails.MaxRows = 15
        grddetails1.MaxRows = 0
        grddetails1.MaxRows = 15
        clearTag()
    End Sub
    Private Sub clearTag()
        Dim i As Long
        txtGarment.Tag = ""
        For i = 1 To grdDetails.MaxRows
            grdDetails.Row = i
            grdDetails.Col = COLCOMPONENT
            grdDetails.CellTag = ""
        Next
        For i = 1 To grddetails1.MaxRows
            grddetails1.Row = i
            grddetails1.Col = COLCOMPONENT
            grddetails1.CellTag = ""
        Next
    End Sub

    ''' <summary>
    ''' Puts the form into add mode: the toolbar is set for adding, every field is cleared and
    ''' unlocked, and the tracked-changes note is dropped. rGarmentSave also calls this after a
    ''' successful save.
    ''' </summary>
    Private Sub Init()
        ToolbarWhenAdd(tbrGeneral)
        ClearText()
        OpType = "New"
        Ena_Dis(False)
        OptWov.Checked = True
        txtGarment.ReadOnly = False
        cmbGender.SelectedIndex = 0
        ' The tag holds the text typed through LabelTrackChanges_Click, which HistorySave later
        ' records.
        LabelTrackChanges.Tag = ""
        OptKnitted.Checked = True
    End Sub

    ''' <summary>
    ''' The form is shown first, then reset to add mode. After that the division combo is loaded and
    ''' both grids get their column setup from GridColumnPict.
    ''' </summary>
    Private Sub frmGarmentMst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Show()
        Init()
        LoadGender()
        GridColumnPict(grdDetails, 1)
        GridColumnPict(grddetails1, 1)
    End Sub

    ''' <summary>
    ''' Loads a garment by the typed name. Outside "New" mode it first opens the garment search and
    ''' copies the chosen garment's name, ID, type and division onto the form. It then always
    ''' fetches the component links for whatever ID the name tag holds.
    ''' </summary>
    Private Sub GarmentHelp()
        Dim xmldoc As New Xml.XmlDocument
        Dim pobjGetXmlData As New WovenServ.WovenService
        Dim rsTemp As New DataSet
        Dim objSearch As New clsGblSearch
        Dim cnt As Long
        Dim FileName As String
        Dim typItem As clsGblSearch.GarmentType
        Dim prop As String
        Dim intPartRow As Integer
        Dim intMeasRow As Integer
        If OpType <> "New" Then
            typItem = objSearch.GarmentMaster(Trim(txtGarment.Text), False, "", "")
            If typItem.Ret = True Then
                txtGarment.Text = Trim(typItem.Garment)
                ' The garment ID lives in the name box's Tag. Save, retrieval and history all read
                ' it through Val, so an empty tag counts as 0.
                txtGarment.Tag = Val(typItem.GarmentId)
                prop = typItem.Type
                Select Case prop
                    Case "K"
                        OptKnitted.Checked = True
                    Case "W"
                        OptWov.Checked = True
                    Case "L"
                        OptLeather.Checked = True
                    Case "O"
                        OptOthers.Checked = True
                End Select
                ToolbarWhenEditOrDelete(tbrGeneral)

                ' The division is matched by upper-cased name, the same form LoadGender stores. A
                ' division not found in the combo leaves the selection unchanged.
                If cmbGender.Items.IndexOf(UCase(Trim(typItem.division))) <> -1 Then
                    cmbGender.SelectedIndex = cmbGender.Items.IndexOf(UCase(Trim(typItem.division)))
                End If

            End If
        End If
        Dim strData As String
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This call runs even when no garment was picked or the form is in "New" mode. An
            ' empty tag then sends ID 0.
            strData = pobjGetXmlData.GarmentMstRet(CInt(Val(txtGarment.Tag))).OuterXml
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        FileName = CreateFileName("GarmentMstRet")
        rsTemp = GetDataSet(strData, FileName)
        Me.Cursor = Cursors.Default
        If rsTemp.Tables.Count <> 0 Then
            If rsTemp.Tables(0).Rows.Count = 0 Then
                MsgBox("Fabric Not Found", MsgBoxStyle.Critical, Me.Text)
                Init()
                Exit Sub

            End If
            ' Both grids are cleared and sized to all returned rows, both parts and measurements.
            grdDetails.MaxRows = 0
            grdDetails.MaxRows = rsTemp.Tables(0).Rows.Count
            grddetails1.MaxRows = 0
            grddetails1.MaxRows = rsTemp.Tables(0).Rows.Count
            ' The first cell of the first row is used as the table's name. A marker value such as
            ' "Empty" can then be detected with Tables.Contains.
            rsTemp.Tables(0).TableName = rsTemp.Tables(0).Rows(0).Item(0)
            If rsTemp.Tables.Contains("Empty") = False Then
                ' Rows are split by Ctype: "C" rows fill the first grid and "M" rows the second,
                ' each from row 1 downward, and other codes are skipped. For example, three C rows
                ' and two M rows fill rows 1 to 3 of the first grid and rows 1 to 2 of the second.
                For cnt = 0 To rsTemp.Tables(0).Rows.Count - 1
                    Dim drTemp As DataRow
                    drTemp = rsTemp.Tables(0).Rows(cnt)
                    If Trim(drTemp("Ctype")) = "C" Then
                        intPartRow = intPartRow + 1
                        grdDetails.SetText(1, intPartRow, Trim(drTemp("Component")))
                        grdDetails.Row = intPartRow
                        grdDetails.Col = 1
                        grdDetails.CellTag = Val(drTemp("ComponentID"))
                    ElseIf Trim(drTemp("Ctype")) = "M" Then
                        intMeasRow = intMeasRow + 1
                        grddetails1.SetText(1, intMeasRow, Trim(drTemp("Component")))
                        grddetails1.Row = intMeasRow
                        grddetails1.Col = 1
                        grddetails1.CellTag = Val(drTemp("ComponentID"))
                    End If
                Next cnt
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or F2 in the garment name runs the same lookup as clicking the garment label.
    ''' </summary>
    Private Sub txtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            GarmentHelp()
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the button's Tag string. Each branch sets OpType and the toolbar state the
    ''' later steps rely on. The function-key handler reaches this method too, by building click
    ''' arguments for a button.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim RepFrm As frmReports
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Ena_Dis(False)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                OptKnitted.Checked = True
                StrType = "W"
                txtGarment.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
                If txtGarment.Enabled = True Then txtGarment.Focus()
                cmbGender.SelectedIndex = 0
            Case "Edit"
                ' Edit keeps the loaded garment and its grids and only unlocks them. The save then
                ' sends "Edit" with the existing garment ID.
                OpType = "Edit"
                Ena_Dis(False)
                ToolbarWhenAdd(tbrGeneral)
                If txtGarment.Enabled = True Then txtGarment.Focus()
            Case "Delete"
                OpType = "Delete"
                If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    ' The OpType field is passed ByRef, so the save sees "Delete". After a
                    ' successful save Init has already set it back to "New", which the following
                    ' check leaves alone.
                    rGarmentSave(OpType)
                    If OpType <> "New" Then OpType = ""
                End If
            Case "Exit"
                Me.Close()
            Case "Save"
                rGarmentSave(OpType)
            Case "Mode"
                ' Mode drops any unsaved work and switches to view mode. OpType becomes empty and
                ' the fields are locked, except the garment name, which stays editable for looking
                ' up a garment.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                End If
                Init()
                ToolbarWhenLoad(tbrGeneral)
                tbrGeneral.Buttons(9).Visible = True
                OpType = ""
                Ena_Dis(True)
                txtGarment.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
                txtGarment.ReadOnly = False
            Case "Help"
                Retrieve()

            Case "Print"
                ' RepPrint sets blnReportDone only after the file is written, so a failed fetch or
                ' write stops here before the report form opens.
                RepPrint()
                If blnReportDone = False Then Exit Sub
                RepFrm = New frmReports
                RepFrm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                RepFrm.Show()

        End Select
    End Sub

    ''' <summary>
    ''' Only checks that the garment name is not empty. The length is taken before trimming, so a
    ''' name made of spaces passes.
    ''' </summary>
    Private Function valid_Tosave() As Boolean
        Dim strErr As String
        valid_Tosave = False
        If Len(txtGarment.Text) = 0 Then
            strErr = "Please Enter the Garment Name"
            MsgBox("Please Enter the Garment Name", MsgBoxStyle.Critical, Me.Text)
            ShowError(txtGarment, strErr)
            txtGarment.Focus()
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Saves, edits or deletes a garment by sending two tables in one DataSet named GarmentMst.
    ''' tblGarmentMst holds one header row and tblGarCompMst one row per linked component. The
    ''' parameter is the form's OpType field passed ByRef, so the resets below and the one inside
    ''' Init change the form's mode directly.
    ''' </summary>
    Private Sub rGarmentSave(ByRef OpType As String)
        If valid_Tosave() = False Then Exit Sub
        Dim rwOrgDst As DataRow
        Dim OrgDs As New DataSet("GarmentMst")
        Dim tmpTable As DataTable
        Dim xmldoc As New Xml.XmlDocument
        Dim FileName As String
        Dim pobjSaveXmlDataChaos As New WovenServ.WovenService
        Dim lngCnt As Long
        Dim strError As String
        Dim strGen As String
        Me.Cursor = Cursors.WaitCursor
        ' The type is read again from the radio buttons, so the value saved always matches what is
        ' shown on screen.
        If OptWov.Checked = True Then
            StrType = "W"
        ElseIf OptKnitted.Checked = True Then
            StrType = "K"
        ElseIf OptLeather.Checked = True Then
            StrType = "L"
        ElseIf OptOthers.Checked = True Then
            StrType = "O"
        End If
        ' Gender is the first letter of the division text; for example "MEN" gives "M". The DivId
        ' itself comes from the combo item's ItemData.
        strGen = Mid(Trim(cmbGender.Text), 1, 1)
        tmpTable = New DataTable("tblGarmentMst")
        With tmpTable
            .Columns.Add("Garment", GetType(System.String))
            .Columns.Add("GarmentID", GetType(System.Int32))
            .Columns.Add("Type", GetType(System.String))
            .Columns.Add("Gender", GetType(System.String))
            .Columns.Add("DivId", GetType(System.Int32))
            .Columns.Add("OpType", GetType(System.String))
        End With
        rwOrgDst = tmpTable.NewRow
        rwOrgDst("Garment") = Trim(txtGarment.Text)
        ' For a new garment the tag is empty, so GarmentID goes out as 0.
        rwOrgDst("GarmentID") = Val(txtGarment.Tag)
        rwOrgDst("Type") = Trim(StrType)
        rwOrgDst("Gender") = Trim(strGen)
        ' The column was added as "DivId". DataTable column lookup by name ignores case, so
        ' "DivID" reaches the same column.
        rwOrgDst("DivID") = VB6.GetItemData(cmbGender, cmbGender.SelectedIndex)
        rwOrgDst("OpType") = Trim(OpType)

        tmpTable.Rows.Add(rwOrgDst)
        OrgDs.Tables.Add(tmpTable)
        tmpTable = New DataTable("tblGarCompMst")
        With tmpTable
            .Columns.Add("GarmentID", GetType(System.Int32))
            .Columns.Add("ComponentID", GetType(System.Int32))
            .Columns.Add("OpType", GetType(System.String))
        End With
        ' Both grids feed the same link table, first-grid rows first. Rows whose tag is zero or
        ' empty are skipped, so blank rows and rows cleared by the KeyUp handlers are never sent.
        For lngCnt = 1 To grdDetails.MaxRows
            grdDetails.Row = lngCnt
            grdDetails.Col = 1
            If Val(grdDetails.CellTag) <> 0 Then
                rwOrgDst = tmpTable.NewRow
                rwOrgDst("GarmentID") = Val(txtGarment.Tag)
                rwOrgDst("ComponentID") = Val(grdDetails.CellTag)
                rwOrgDst("OpType") = Trim(OpType)
                tmpTable.Rows.Add(rwOrgDst)
            End If
        Next
        For lngCnt = 1 To grddetails1.MaxRows
            grddetails1.Row = lngCnt
            grddetails1.Col = 1
            If Val(grddetails1.CellTag) <> 0 Then
                rwOrgDst = tmpTable.NewRow
                rwOrgDst("GarmentID") = Val(txtGarment.Tag)
                rwOrgDst("ComponentID") = Val(grddetails1.CellTag)
                rwOrgDst("OpType") = Trim(OpType)
                tmpTable.Rows.Add(rwOrgDst)
            End If
        Next
        OrgDs.Tables.Add(tmpTable)
        FileName = CreateFileName("GarmentMstSave")
        pobjSaveXmlDataChaos = New WovenServ.WovenService()
        Try
            ' The service returns an empty string on success, and any other text is shown as the
            ' error. An exception leaves the form in its current mode with the cursor restored.
            strError = pobjSaveXmlDataChaos.rGarmentSave(GetXMLDoc(OrgDs), FileName)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        pobjSaveXmlDataChaos.Dispose()
        Me.Cursor = Cursors.Default
        If Trim(strError) = "" Then
            Me.Cursor = Cursors.Default
            ' History is written before Init runs, while OpType still names the operation just
            ' done.
            Call HistorySave()
            If OpType <> "Delete" Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            End If
            Init()
        Else
            If Len(Trim(strError)) <> 0 Then
                MsgBox(strError, MsgBoxStyle.Critical, Me.Text)
                ' On a service error the method returns before the mode reset, so the user can
                ' correct the data and save again.
                Exit Sub
            End If
        End If
        ' After a successful save, Init has already set OpType to "New", so this branch is the one
        ' taken and the user chooses between staying in add mode and going to view mode.
        If OpType = "New" Then
            If MsgBox("Do U Want to Continue in Same Mode ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                Init()
            Else
                ToolbarWhenLoad(tbrGeneral)
                Ena_Dis(True)
                txtGarment.ReadOnly = False
                OpType = ""
            End If
        Else
            ToolbarWhenLoad(tbrGeneral)
            Ena_Dis(True)
            txtGarment.ReadOnly = False
            OpType = ""
        End If
    End Sub

    ''' <summary>
    ''' Help-button lookup. The garment search is limited to the type selected by the radio buttons,
    ''' then the chosen garment and its component links are loaded and locked for viewing. The
    ''' visibility of toolbar button 2 is then decided by Check4Del.
    ''' </summary>
    Private Sub Retrieve()
        Dim xmldoc As New Xml.XmlDocument
        Dim pobjGetXmlData As New WovenServ.WovenService
        Dim rsTemp As New DataSet
        Dim objSearch As clsGblSearch
        Dim cnt As Integer
        Dim FileName As String
        Dim intMeasRow As Integer
        Dim intPartRow As Integer
        Dim typItem As clsGblSearch.GarmentType
        Dim strNewSQL As String
        Dim strSQL As String
        Dim prop As String
        Dim AlreadyExists As Boolean
        objSearch = New clsGblSearch
        ' Both row counters start at 1 and always point to the next free row of their grid.
        intMeasRow = 1
        intPartRow = 1


        ' The filter text is passed to GarmentMaster as an extra condition. For example, with
        ' Knitted selected it is " And T.Type ='K' ".
        If OptKnitted.Checked = True Then
            strNewSQL += " And T.Type ='K' "
        ElseIf OptWov.Checked = True Then
            strNewSQL += " And T.Type ='W' "
        ElseIf OptLeather.Checked = True Then
            strNewSQL += " And T.Type ='L' "
        Else
            strNewSQL += " And T.Type ='O' "
        End If

        typItem = objSearch.GarmentMaster(Trim(txtGarment.Text), False, strNewSQL, "")
        If typItem.Ret = True Then
            txtGarment.Text = Trim(typItem.Garment)
            txtGarment.Tag = Val(typItem.GarmentId)
            ' The combo is selected by division text, and the selected item's ItemData is then
            ' overwritten with the returned DivId, so the save sends that ID.
            cmbGender.Text = Trim(typItem.division)
            VB6.SetItemData(cmbGender, cmbGender.SelectedIndex, CInt(Val(typItem.DivId)))
            prop = typItem.Type
            Select Case prop
                Case "K"
                    OptKnitted.Checked = True
                Case "W"
                    OptWov.Checked = True
                Case "L"
                    OptLeather.Checked = True
                Case "O"
                    OptOthers.Checked = True
            End Select
            ToolbarWhenEditOrDelete(tbrGeneral)
        End If

        objSearch = Nothing
        typItem = Nothing
        Dim strData As String
        Me.Cursor = Cursors.WaitCursor
        Try
            strData = pobjGetXmlData.GarmentMstRet(CInt(Val(txtGarment.Tag))).OuterXml
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        FileName = CreateFileName("GarmentMstRet")
        rsTemp = GetDataSet(strData, FileName)
        Me.Cursor = Cursors.Default
        If rsTemp.Tables.Count <> 0 Then
            If rsTemp.Tables(0).Rows.Count = 0 Then
                MsgBox("Fabric Details Not Found", MsgBoxStyle.Critical, Me.Text)
                Init()
                Exit Sub
            End If
            ' Every returned table is named by its first cell. If any table carries the
            ' "AlreadyExists" marker, button 2 is hidden and the grids are not filled.
            For cnt = 0 To rsTemp.Tables.Count - 1
                rsTemp.Tables(cnt).TableName = rsTemp.Tables(cnt).Rows(0).Item(0)
                If rsTemp.Tables.Contains("AlreadyExists") = True Then
                    If rsTemp.Tables(cnt).TableName = "AlreadyExists" Then
                        tbrGeneral.Buttons(2).Visible = False
                        AlreadyExists = True
                    End If
                Else
                    If rsTemp.Tables.Contains("Empty") = False Then
                        grdDetails.MaxRows = 0
                        grdDetails.MaxRows = rsTemp.Tables(0).Rows.Count
                        grddetails1.MaxRows = 0
                        grddetails1.MaxRows = rsTemp.Tables(0).Rows.Count
                        Dim drTemp As DataRow
                        ' Unlike GarmentHelp, any row whose Ctype is not "C" goes to the second
                        ' grid. For example, two C rows and one M row leave the part counter at 3
                        ' and the measurement counter at 2.
                        For Each drTemp In rsTemp.Tables(0).Rows
                            If drTemp("Ctype") = "C" Then
                                grdDetails.SetText(1, intPartRow, Trim(drTemp("Component")))
                                grdDetails.Row = intPartRow
                                grdDetails.Col = 1
                                grdDetails.CellTag = Val(drTemp("ComponentID"))
                                intPartRow = intPartRow + 1
                            Else
                                grddetails1.SetText(1, intMeasRow, Trim(drTemp("Component")))
                                grddetails1.Row = intMeasRow
                                grddetails1.Col = 1
                                grddetails1.CellTag = Val(drTemp("ComponentID"))
                                intMeasRow = intMeasRow + 1
                            End If
                        Next
                    Else
                        grdDetails.MaxRows = intPartRow + 1
                        grddetails1.MaxRows = intMeasRow + 1
                    End If
                End If
            Next
        End If
        Ena_Dis(True)
        ' Check4Del decides the final visibility of button 2, replacing whatever the table loop
        ' set.
        AlreadyExists = Check4Del("MstvGarment", CInt(Val(txtGarment.Tag)))
        If AlreadyExists = True Then
            tbrGeneral.Buttons(2).Visible = False
        Else
            tbrGeneral.Buttons(2).Visible = True
        End If
        ' The second grid is cut to the measurement counter's value: filled rows plus one, or 1 if
        ' none were filled.
        grddetails1.MaxRows = intMeasRow


    End Sub

    ''' <summary>
    ''' Radio-button handlers keep StrType in step with the selected type. rGarmentSave sets StrType
    ''' again from the buttons before saving.
    ''' </summary>
    Private Sub OptWov_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If OptWov.Checked = True Then
            StrType = "W"
        End If
    End Sub

    Private Sub OptKnitted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptKnitted.CheckedChanged

        If OptKnitted.Checked = True Then
            StrType = "K"

        End If

    End Sub

    Private Sub OptLeather_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptLeather.CheckedChanged
        If OptLeather.Checked = True Then
            StrType = "L"
        End If
    End Sub

    Private Sub OptOthers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptOthers.CheckedChanged
        If OptOthers.Checked = True Then
            StrType = "O"
        End If
    End Sub

    ''' <summary>
    ''' Clearing the garment name also drops the stored garment ID, so a later save or fetch sees ID
    ''' 0.
    ''' </summary>
    Private Sub txtGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyUp
        If Len(txtGarment.Text) = 0 Then
            txtGarment.Tag = ""
        End If
    End Sub

    Private Sub txtGarment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txtGarment.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtGarment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub grdDetails_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDetails.Leave
    End Sub

    Private Sub OptWov_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptWov.CheckedChanged
    End Sub

    Private Sub frmGarmentMst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            If tbrGeneral.Buttons(0).Visible = True Then
                Dim args As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
                tbrGeneral_ButtonClick(sender, args)
            End If
        End If

        If e.KeyCode = Keys.F3 Then
            If tbrGeneral.Buttons(1).Visible = True Then
                Dim args As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
                tbrGeneral_ButtonClick(sender, args)
            End If
        End If

        If e.KeyCode = Keys.F5 Then
            If tbrGeneral.Buttons(5).Visible = True Then
                Dim args As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
                tbrGeneral_ButtonClick(sender, args)
            End If
        End If

        If e.KeyCode = Keys.F6 Then
            If tbrGeneral.Buttons(2).Visible = True Then
                Dim args As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
                tbrGeneral_ButtonClick(sender, args)
            End If
        End If

        If e.KeyCode = Keys.F7 Then
            If tbrGeneral.Buttons(9).Visible = True Then
                Dim args As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
                tbrGeneral_ButtonClick(sender, args)
            End If
        End If

        If e.KeyCode = Keys.F8 Then
            If tbrGeneral.Buttons(7).Visible = True Then
                Dim args As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
                tbrGeneral_ButtonClick(sender, args)
            End If
        End If

        If e.KeyCode = Keys.F9 Then
            If tbrGeneral.Buttons(4).Visible = True Then
                Dim args As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
                tbrGeneral_ButtonClick(sender, args)
            End If
        End If

        If e.KeyCode = Keys.F10 Then
        End If
    End Sub

    ''' <summary>
    ''' Restores the white background set for editing and calls DisposeError whenever the name box
    ''' loses focus.
    ''' </summary>
    Private Sub txtGarment_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGarment.LostFocus
        txtGarment.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        DisposeError()
    End Sub

    Private Sub lblGarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        GarmentHelp()
    End Sub

    ''' <summary>
    ''' Outside add mode the name box gets a tinted background, the same colour Mode uses for the
    ''' lookup field.
    ''' </summary>
    Private Sub txtGarment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGarment.GotFocus
        If OpType <> "New" Then
            txtGarment.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
        End If
    End Sub

    Private Sub grdDetails_KeyUpEvent1(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyUpEvent)


    End Sub

    ''' <summary>
    ''' Same report sequence as the Print toolbar button: write the file, then open it only if
    ''' blnReportDone is True.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim RepFrm As frmReports
        RepPrint()
        If blnReportDone = False Then Exit Sub
        RepFrm = New frmReports
        RepFrm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        RepFrm.Show()


    End Sub

    ''' <summary>
    ''' Fetches the garment list for the selected type and writes it as an HTML table to Report.html
    ''' under CommonAppDataPath, replacing any older file. blnReportDone starts False and turns True
    ''' only after the file is written and closed.
    ''' </summary>
    Private Sub RepPrint()
        Dim xmldoc As New Xml.XmlDocument
        Dim pobjGetXmlData As New WovenServ.WovenService
        Dim strData As String
        Dim rsTemp As New DataSet
        Dim objSearch As clsGblSearch
        Dim cnt As Long
        Dim FileName As String
        Dim typItem As clsGblSearch.GarmentType
        Dim prop As String
        Dim RecCount As Long
        Dim strCaption As String
        Dim strHTML As String
        Dim FsReports As FileStream
        Dim StrWrite As StreamWriter

        blnReportDone = False
        Me.Cursor = Cursors.WaitCursor
        Try
            strCaption = ""
            strHTML = ""

            If OptWov.Checked = True Then
                strData = pobjGetXmlData.RepGarmentMst("W").OuterXml
                strCaption = "For Woven"
            ElseIf OptKnitted.Checked = True Then
                strData = pobjGetXmlData.RepGarmentMst("K").OuterXml
                strCaption = "For Knitted"
            ElseIf OptLeather.Checked = True Then
                strData = pobjGetXmlData.RepGarmentMst("L").OuterXml
                strCaption = "For Leather"
            ElseIf OptOthers.Checked = True Then
                strData = pobjGetXmlData.RepGarmentMst("O").OuterXml
                strCaption = "For Others"

            End If

            strHTML = "<Html><Body><center><Font Face=Verdana Align=Center Size = 2><B> Garment Master " & _
                Trim(strCaption) & _
            "</B></Font> <Center><TABLE border=1 cellspacing = 0 width=320> "

            ' Loading the XML inside the Try means a malformed reply from the service is reported
            ' here, before any file is touched.
            xmldoc.LoadXml(strData)

            rsTemp = cnvtToDs(xmldoc)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        FileName = CreateFileName("GarmentReport")
        ' The DataSet used for the table comes from GetDataSet on the same reply, replacing the
        ' one built by cnvtToDs.
        rsTemp = GetDataSet(strData, FileName)
        Me.Cursor = Cursors.Default
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If
        Try
            FsReports = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            StrWrite = New StreamWriter(FsReports)
            If rsTemp.Tables.Count <> 0 Then
                Dim drTemp As DataRow
                drTemp = rsTemp.Tables(0).Rows(0)
                strHTML = strHTML & _
                                  " <TR><TD Width = 20> <Font Face=Verdana size=1> SL.No   " & _
                                  "&nbsp; </FONT> </TD> "
                strHTML = strHTML & _
                              "<TD Width = 500> <Font Face=Verdana size=1 Color=Black>Garment Desc " & _
                              "&nbsp; </FONT> </TD> </TR>"

                ' Rows are numbered from 1 in the order returned; for example, three garments give
                ' SL.No 1, 2 and 3.
                For RecCount = 0 To rsTemp.Tables(0).Rows.Count - 1
                    drTemp = rsTemp.Tables(0).Rows(RecCount)
                    strHTML = strHTML & _
                                         " <TR><TD Width = 20 align = center><Font Face=Verdana size=1 Color=Black>" & _
                               Val(RecCount) + 1 & "&nbsp;</FONT> </TD>"

                    strHTML = strHTML & _
                              " <TD  Width = 300><Font Face=Verdana size=1 Color=Black>" & _
                                    Trim(drTemp("Garment")) & "&nbsp;</FONT> </TD></TR>"

                Next
                strHTML = strHTML & _
            " </Table><P></P> <Center>"
                drTemp = Nothing
            End If

            ' With no tables returned, the file still gets the caption and the closing tags, but
            ' no rows.
            strHTML = strHTML & "  </Body></Html>"

            StrWrite.Write(strHTML)

            StrWrite.Close()

            FsReports.Close()
            blnReportDone = True

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)

        Finally
            ' Closing again in Finally covers a failure partway through writing. Close may be
            ' called on objects that are already closed.
            If StrWrite IsNot Nothing Then StrWrite.Close()
            If FsReports IsNot Nothing Then FsReports.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a row to the grid of the selected tab, tab 0 being the first grid. On the last row it
    ''' appends at the end; otherwise the grid grows by one and a blank row is inserted at the
    ''' active row, pushing the rows below it down.
    ''' </summary>
    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        If TabControl1.SelectedIndex = 0 Then
            If grdDetails.ActiveRow = grdDetails.MaxRows Then
                grdDetails.MaxRows = grdDetails.MaxRows + 1
            Else
                grdDetails.MaxRows = grdDetails.MaxRows + 1
                grdDetails.Row = grdDetails.ActiveRow
                grdDetails.Action = FPSpread.ActionConstants.ActionInsertRow
            End If
        Else
            If grddetails1.ActiveRow = grddetails1.MaxRows Then
                grddetails1.MaxRows = grddetails1.MaxRows + 1
            Else
                grddetails1.MaxRows = grddetails1.MaxRows + 1
                grddetails1.Row = grddetails1.ActiveRow
                grddetails1.Action = FPSpread.ActionConstants.ActionInsertRow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the active row through Delete_Row and then shrinks the grid by one. An empty grid is
    ''' left unchanged.
    ''' </summary>
    Private Sub CmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDel.Click
        If TabControl1.SelectedIndex = 0 Then
            If grdDetails.MaxRows = 0 Then Exit Sub
            Delete_Row(grdDetails.ActiveRow, grdDetails, 1)
            grdDetails.MaxRows = grdDetails.MaxRows - 1
        Else
            If grddetails1.MaxRows = 0 Then Exit Sub
            Delete_Row(grddetails1.ActiveRow, grddetails1, 1)
            grddetails1.MaxRows = grddetails1.MaxRows - 1
        End If
    End Sub

    Private Sub grdDetails_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdDetails.DblClick
        ComponentHelp(grdDetails.ActiveRow)
    End Sub

    Private Sub grdDetails_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        ' Key codes 13 and 113 are Enter and F2, the same keys that start the garment lookup.
        If eventArgs.keyCode = 13 Or eventArgs.keyCode = 113 Then
            ComponentHelp(grdDetails.ActiveRow)
        End If
    End Sub

    Private Sub grddetails1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grddetails1.DblClick
        ComponentHelp1(grddetails1.ActiveRow)
    End Sub

    Private Sub grddetails1_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grddetails1.KeyDownEvent
        If eventArgs.keyCode = 13 Or eventArgs.keyCode = 113 Then
            ComponentHelp1(grddetails1.ActiveRow)
        End If
    End Sub


    Private Sub grdDetails_Advance(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdDetails.Advance



    End Sub

    Private Sub grddetails1_Advance(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grddetails1.Advance

    End Sub


    ''' <summary>
    ''' When the first column's text is blanked, its tag is set to 0. Save, GetComponentId and the
    ''' lookup then all treat the row as empty.
    ''' </summary>
    Private Sub grdDetails_KeyUpEvent2(ByVal eventSender As Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdDetails.KeyUpEvent
        With grdDetails
            If .ActiveCol = 1 Then
                .Row = .ActiveRow
                .Col = 1
                If Trim(.Text) = "" Then
                    .CellTag = 0
                End If
            End If
        End With
    End Sub

    Private Sub grddetails1_KeyUpEvent(ByVal eventSender As Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grddetails1.KeyUpEvent
        With grddetails1
            If .ActiveCol = 1 Then
                .Row = .ActiveRow
                .Col = 1
                If Trim(.Text) = "" Then
                    .CellTag = 0
                End If
            End If
        End With
    End Sub

    Private Sub txtGarment_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGarment.TextChanged

    End Sub

    ''' <summary>
    ''' Fills the shared history values and calls SaveHistory. The form ID is 11, the comment names
    ''' the garment, the type is the current OpType, and the tracked-changes text is cut to its
    ''' first 200 characters.
    ''' </summary>
    Private Sub HistorySave()
        History_Form_Id = 11
        History_Transaction_Comments = "Garment : " & Trim(txtGarment.Text)
        History_Transaction_Type = OpType
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        Call SaveHistory()
    End Sub

    ''' <summary>
    ''' The typed text stays in the label's Tag until Init clears it. HistorySave sends it with the
    ''' next successful save.
    ''' </summary>
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub
End Class
