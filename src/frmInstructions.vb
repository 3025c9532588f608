' Maintains a company's purchase terms and conditions in up to four Spread grids (fabric, trim,
' other, grey), with the form's Tag choosing Import, Local or any other kind. A company is picked
' through the clsGblSearch lookup, and LoadTermsAndCond then pulls its terms from the WovenService
' TCRet call and fills the grids. Picking a repeat company loads that company's terms instead,
' while SaveData always stores rows under the main company's Tag. Toolbar Save or Delete runs
' SaveData, which validates, flattens every non-empty grid row into one DataTable and posts it
' with PurTC, then records history and resets the form through init. OpType and the Tag values of
' the two company text boxes carry state between these handlers.
Imports System.Xml
Imports VB = Microsoft.VisualBasic
Public Class frmInstructions
    ''' <summary>
    ''' Current toolbar mode: empty after init, "Edit" after Edit, "Save" or "Delete" when saving.
    ''' It is written into every saved row and into the history record, and it blocks the repeat
    ''' lookup while it is "Edit".
    ''' </summary>
    Private OpType As String
    ''' <summary>
    ''' Holds the result of the last valid_TOsave scan; valid_TOsave assigns it, and SaveData
    ''' reassigns it from that function's return value.
    ''' </summary>
    Dim blncomit As Boolean
    ''' <summary>
    ''' Grid column that holds the instruction text, passed to Delete_Row; the other loops use the
    ''' literal 1 for the same column.
    ''' </summary>
    Private Const COlINST = 1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Load resets the form through init; the captions and tabs that depend on the Tag are set
    ''' later, in the Activated handler.
    ''' </summary>
    Private Sub frmInstructions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
    End Sub
    ''' <summary>
    ''' Runs the global company lookup with StrDefText as the starting text. The chosen company goes
    ''' into txtRepeat when blnRepeat is True, otherwise into txtCompany, with its id kept in that
    ''' box's Tag. Terms are reloaded when picking a repeat company, or when picking the main
    ''' company while no repeat company is set, so a loaded repeat company's terms survive a later
    ''' main-company pick. If the lookup returns Ret False, CompanyId stays 0 and LoadTermsAndCond
    ''' is still called with 0 under the same condition.
    ''' </summary>
    Private Sub CompanyHelp(ByVal StrDefText As String, ByVal blnRepeat As Boolean)
        Dim CompanyId As Long
        Dim objCompany As clsGblSearch
        objCompany = New clsGblSearch
        Dim objcom As clsGblSearch.CompanyType
        objcom = New clsGblSearch.CompanyType
        objcom = objCompany.CompanyHelp(StrDefText)
        If objcom.Ret = True Then
            If blnRepeat = True Then
                txtRepeat.Text = Trim(objcom.Company)
                txtRepeat.Tag = Val(objcom.CompanyId)
                CompanyId = Val(txtRepeat.Tag)
            Else
                txtCompany.Text = Trim(objcom.Company)
                txtCompany.Tag = Val(objcom.CompanyId)
                CompanyId = Val(txtCompany.Tag)
            End If
        End If
        If Val(txtRepeat.Tag) = 0 Or blnRepeat = True Then
            LoadTermsAndCond(CompanyId)
        End If
        ' Re-enables these three grids after LoadTermsAndCond disabled them; the fabric grid stays
        ' disabled until Edit is chosen.
        grdTrimDetails.Enabled = True
        grdOtherDetails.Enabled = True
        grdGreyDetails.Enabled = True
        If blnRepeat = True Then

        Else
            ' The toolbar switches to its edit/delete state only for a main company with a
            ' non-zero id, and button 2 is hidden there.
            If Val(txtCompany.Tag) <> 0 Then
                modCommon.ToolbarWhenEditOrDelete(tbrGeneral)
                tbrGeneral.Buttons(2).Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the form to its start state. It clears the mode and the track-changes note, restores
    ''' the toolbar and hides any of buttons 0 to 2 whose Tag is non-empty. It then empties the
    ''' grids and company boxes and locks the fabric grid. Called on Load, on Mode after
    ''' confirmation, and after a successful save.
    ''' </summary>
    Private Sub init()
        OpType = ""
        LabelTrackChanges.Tag = ""
        modCommon.ToolbarWhenLoad(Me.tbrGeneral)
        With tbrGeneral
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = False
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = False
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = False
        End With
        Clear()
        Bold()
        grdFabDetails.Enabled = False
    End Sub
    Private Sub Clear()
        ' Dropping MaxRows to 0 before restoring 20 empties each grid, the same reset used in
        ' LoadTermsAndCond.
        grdFabDetails.MaxRows = 0
        grdFabDetails.MaxRows = 20
        grdTrimDetails.MaxRows = 0
        grdTrimDetails.MaxRows = 20
        grdOtherDetails.MaxRows = 0
        grdOtherDetails.MaxRows = 20
        grdGreyDetails.MaxRows = 0
        grdGreyDetails.MaxRows = 20


        txtCompany.Text = ""
        ' Empty Tags read as 0 through Val, which the KeyDown and click handlers treat as no
        ' company chosen yet.
        txtCompany.Tag = ""
        txtRepeat.Text = ""
        txtRepeat.Tag = ""
    End Sub
    ''' <summary>
    ''' Row 0 is each grid's header row, where Activated writes the headings; setting Row before
    ''' FontBold applies the bold to that row. The grey grid is not included.
    ''' </summary>
    Private Sub Bold()
        grdFabDetails.Row = 0
        grdFabDetails.FontBold = True
        grdTrimDetails.Row = 0
        grdTrimDetails.FontBold = True
        grdOtherDetails.Row = 0
        grdOtherDetails.FontBold = True
    End Sub


    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick

        With e.Button
            ' Dispatches on the button's Tag string, and Add has no action. Delete and Save both
            ' go through SaveData and differ only in the OpType value stored with each row, so a
            ' delete still needs at least one non-empty row to pass validation.
            Select Case .Tag
                Case "Add"
                Case "Edit" 'Edit
                    OpType = "Edit"
                    grdFabDetails.Enabled = True
                    grdTrimDetails.Enabled = True
                    grdOtherDetails.Enabled = True
                    grdGreyDetails.Enabled = True
                    modCommon.ToolbarWhenAdd(tbrGeneral)
                Case "Delete"
                    OpType = "Delete"
                    SaveData()
                Case "Exit"
                    Me.Close()
                Case "Save" 'Save
                    OpType = "Save"
                    SaveData()
                Case "Mode"
                    ' Answering No keeps all edits; Yes discards them through init.
                    If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    Else
                        init()
                    End If
                Case "Help"
                    CompanyHelp(Trim(txtCompany.Text), False)
            End Select
        End With

    End Sub
    ''' <summary>
    ''' Fetches the terms for lngcompID from TCRet with an indicator taken from the form's Tag:
    ''' Import gives I, Local gives L, anything else P. It parses the returned XML and converts it
    ''' into dsTC with cnvtToDs. A failure in that step shows the message and returns with the grids
    ''' untouched.
    ''' </summary>
    Private Sub LoadTermsAndCond(ByVal lngcompID As Long)
        Dim I As Long
        Dim XmlStr As String
        Dim XmlDoc As New Xml.XmlDocument
        Dim WovenServ As New WovenServ.WovenService
        Dim dsTC As New DataSet
        Dim XDoc As System.Xml.XmlDocument
        Try
            If Me.Tag = "Import" Then
                XmlStr = WovenServ.TCRet(Val(lngcompID), "I").OuterXml
            ElseIf Me.Tag = "Local" Then
                XmlStr = WovenServ.TCRet(Val(lngcompID), "L").OuterXml
            Else
                XmlStr = WovenServ.TCRet(Val(lngcompID), "P").OuterXml
            End If
            XDoc = New System.Xml.XmlDocument
            XDoc.LoadXml(XmlStr)
            dsTC = cnvtToDs(XDoc)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try
        ' Tables 0 to 3 fill the fabric, trim, other and grey grids in that order. Each grid is
        ' emptied first and each table has its own Try, so a missing table leaves that grid blank
        ' and the rest still load.
        Try
            grdFabDetails.MaxRows = 0
            grdFabDetails.MaxRows = 14
            If Not dsTC.Tables(0).Rows.Count = 0 Then
                ' MaxRows becomes the table's row count minus one but never below 14; for example,
                ' 20 rows give 19 and 5 rows give 14. Grid row numbers equal the zero-based table
                ' index I.
                grdFabDetails.MaxRows = Val(dsTC.Tables(0).Rows.Count - 1)
                If grdFabDetails.MaxRows < 14 Then grdFabDetails.MaxRows = 14
                For I = 0 To dsTC.Tables(0).Rows.Count - 1
                    ' Rows whose SLNO evaluates to 0 are skipped, leaving that grid row blank
                    ' after the reset above.
                    If Not Val(dsTC.Tables(0).Rows(I).Item("SLNO")) = 0 Then
                        grdFabDetails.Row = (I)
                        grdFabDetails.Col = (1)
                        With dsTC.Tables(0).Rows(I)
                            grdFabDetails.Row = (I)
                            grdFabDetails.Text = Trim(CStr(.Item("Conditions")))
                        End With
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        Try
            grdTrimDetails.MaxRows = 0
            grdTrimDetails.MaxRows = 14
            If Not dsTC.Tables(1).Rows.Count = 0 Then
                ' Same sizing and SLNO filter as the fabric grid, applied to table 1.
                grdTrimDetails.MaxRows = Val(dsTC.Tables(1).Rows.Count - 1)
                If grdTrimDetails.MaxRows < 14 Then grdTrimDetails.MaxRows = 14
                For I = 0 To dsTC.Tables(1).Rows.Count - 1
                    If Not Val(dsTC.Tables(1).Rows(I).Item("SLNO")) = 0 Then
                        grdTrimDetails.Row = (I)
                        grdTrimDetails.Col = (1)
                        With dsTC.Tables(1).Rows(I)
                            grdTrimDetails.Row = (I)
                            grdTrimDetails.Text = Trim(CStr(.Item("Conditions")))
                        End With
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        Try
            grdOtherDetails.MaxRows = 0
            grdOtherDetails.MaxRows = 14
            If Not dsTC.Tables(2).Rows.Count = 0 Then
                grdOtherDetails.MaxRows = Val(Val(dsTC.Tables(2).Rows.Count) - 1)
                If grdOtherDetails.MaxRows < 14 Then grdOtherDetails.MaxRows = 14
                For I = 0 To dsTC.Tables(2).Rows.Count - 1
                    If Not Val(dsTC.Tables(2).Rows(I).Item("SLNO")) = 0 Then
                        grdOtherDetails.Row = (I)
                        grdOtherDetails.Col = (1)
                        With dsTC.Tables(2).Rows(I)
                            grdOtherDetails.Row = (I)
                            grdOtherDetails.Text = Trim(CStr(.Item("Conditions")))
                        End With
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        Try
            grdGreyDetails.MaxRows = 0
            grdGreyDetails.MaxRows = 14
            If Not dsTC.Tables(3).Rows.Count = 0 Then
                grdGreyDetails.MaxRows = Val(Val(dsTC.Tables(3).Rows.Count) - 1)
                If grdGreyDetails.MaxRows < 14 Then grdGreyDetails.MaxRows = 14
                For I = 0 To dsTC.Tables(3).Rows.Count - 1
                    If Not Val(dsTC.Tables(3).Rows(I).Item("SLNO")) = 0 Then
                        grdGreyDetails.Row = (I)
                        grdGreyDetails.Col = (1)
                        With dsTC.Tables(3).Rows(I)
                            grdGreyDetails.Row = (I)
                            grdGreyDetails.Text = Trim(CStr(.Item("Conditions")))
                        End With
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        ' Leaves the trim, other and grey grids read-only after loading; CompanyHelp and Edit
        ' enable them again. The fabric grid's state is not changed here.
        grdTrimDetails.Enabled = False
        grdOtherDetails.Enabled = False
        grdGreyDetails.Enabled = False
    End Sub
    ''' <summary>
    ''' Scans column 1, rows 1 to MaxRows, of the fabric, trim and other grids and returns True if
    ''' any cell has text; text only in the grey grid does not count. When nothing is found it shows
    ''' a message and returns the Boolean default, False.
    ''' </summary>
    Private Function valid_TOsave() As Boolean
        blncomit = False
        Dim I As Integer
        Dim K As Integer
        Dim J As Integer
        With grdFabDetails
            For I = 1 To .MaxRows
                .Row = (I)
                .Col = (1)
                If Not Len(.Text) = 0 Then
                    blncomit = True
                End If
            Next
        End With
        With grdTrimDetails
            For K = 1 To .MaxRows
                .Row = (K)
                .Col = (1)
                If Not Len(.Text) = 0 Then
                    blncomit = True
                End If
            Next
        End With
        With grdOtherDetails
            For J = 1 To .MaxRows
                .Row = (J)
                .Col = (1)
                If Not Len(.Text) = 0 Then
                    blncomit = True
                End If
            Next
        End With
        If blncomit = False Then
            MsgBox("Please Enter Atleast Details Save", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
        Else
            valid_TOsave = blncomit
        End If
    End Function
    Private Sub SaveData()
        Dim intLnRow As Long
        Dim intRetVal As Integer
        Dim dr As DataRow
        Dim strMaxRefVal As String
        Dim strIndType As String
        ' Validation runs first, so an all-empty form never reaches the service.
        blncomit = valid_TOsave()
        If blncomit = False Then
            Exit Sub
        End If
        Dim dsTermsAndcond As New DataSet("tblTermsAndCond")
        Dim XmlDoc As New Xml.XmlDocument
        Dim WovenServ As New WovenServ.WovenService
        Cursor = Cursors.WaitCursor
        ' One table collects the rows from all four grids, and the IND code tells the grids apart.
        Dim dtTermsAndcond As New DataTable("tblTermsAndcond")
        With dtTermsAndcond
            .Columns.Add("Description", Type.GetType("System.String"))
            .Columns.Add("Ind", Type.GetType("System.String"))
            .Columns.Add("IndType", Type.GetType("System.String"))
            .Columns.Add("SLNO", Type.GetType("System.Int32"))
            .Columns.Add("CompanyID", Type.GetType("System.Int32"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        ' IndType follows the form's Tag: Import gives I, Local gives L, anything else P, the same
        ' mapping LoadTermsAndCond uses.
        If Me.Tag = "Import" Then
            strIndType = "I"
        ElseIf Me.Tag = "Local" Then
            strIndType = "L"
        Else
            strIndType = "P"
        End If
        ' intRetVal restarts for each grid and counts only non-empty rows, so text in grid rows 2
        ' and 5 is saved with SLNO 1 and 2.
        Try
            intRetVal = 0
            For intLnRow = 1 To grdFabDetails.MaxRows
                grdFabDetails.Row = intLnRow
                grdFabDetails.Col = 1
                If Not Len(grdFabDetails.Text) = 0 Then
                    dr = dtTermsAndcond.NewRow
                    grdFabDetails.Row = intLnRow
                    grdFabDetails.Col = 1
                    dr("Description") = Trim(grdFabDetails.Text)

                    ' IND joins a grid letter (F, T, O or G) with the IndType letter; for example,
                    ' FI is fabric under Import. The names IND and INDType reach the Ind and
                    ' IndType columns because DataRow lookup by name ignores case here.
                    If Me.Tag = "Import" Then
                        dr("IND") = Trim("FI")
                    ElseIf Me.Tag = "Local" Then
                        dr("IND") = Trim("FL")
                    Else
                        dr("IND") = Trim("FP")
                    End If
                    dr("INDType") = strIndType
                    intRetVal = intRetVal + 1
                    dr("SLNO") = Val(intRetVal)
                    ' Rows are always saved under the main company's id, even when the grid text
                    ' was loaded from a repeat company.
                    dr("CompanyID") = Val(txtCompany.Tag)
                    dr("OpType") = Trim(OpType)

                    dtTermsAndcond.Rows.Add(dr)
                End If

            Next

            ' The table joins the DataSet on this first Add.
            dsTermsAndcond.Tables.Add(dtTermsAndcond)
        Catch ex As Exception
        End Try

        Try
            intRetVal = 0
            For intLnRow = 1 To grdTrimDetails.MaxRows
                grdTrimDetails.Row = intLnRow
                grdTrimDetails.Col = 1
                If Not Len(grdTrimDetails.Text) = 0 Then
                    dr = dtTermsAndcond.NewRow
                    grdTrimDetails.Row = intLnRow
                    grdTrimDetails.Col = 1
                    dr("Description") = Trim(grdTrimDetails.Text)
                    If Me.Tag = "Import" Then
                        dr("IND") = Trim("TI")
                    ElseIf Me.Tag = "Local" Then
                        dr("IND") = Trim("TL")
                    Else
                        dr("IND") = Trim("TP")
                    End If
                    dr("INDType") = strIndType
                    intRetVal = intRetVal + 1
                    dr("SLNO") = Val(intRetVal)
                    dr("CompanyID") = Val(txtCompany.Tag)
                    dr("Optype") = Trim(OpType)
                    dtTermsAndcond.Rows.Add(dr)
                End If

            Next

            ' dtTermsAndcond already belongs to the DataSet, so this Add raises an exception that
            ' the empty Catch absorbs, and the trim rows added above remain in the table. The same
            ' holds for the Adds in the other and grey blocks below.
            dsTermsAndcond.Tables.Add(dtTermsAndcond)
        Catch ex As Exception
        End Try

        Try
            intRetVal = 0
            For intLnRow = 1 To grdOtherDetails.MaxRows
                grdOtherDetails.Row = intLnRow
                grdOtherDetails.Col = 1
                If Not Len(grdOtherDetails.Text) = 0 Then
                    dr = dtTermsAndcond.NewRow
                    grdOtherDetails.Row = intLnRow
                    grdOtherDetails.Col = 1
                    dr("Description") = Trim(grdOtherDetails.Text)
                    If Me.Tag = "Import" Then
                        dr("IND") = Trim("OI")
                    ElseIf Me.Tag = "Local" Then
                        dr("IND") = Trim("OL")
                    Else
                        dr("IND") = Trim("OP")
                    End If
                    dr("INDType") = strIndType
                    intRetVal = intRetVal + 1
                    dr("SLNO") = Val(intRetVal)
                    dr("CompanyID") = Val(txtCompany.Tag)
                    dr("OpType") = Trim(OpType)
                    dtTermsAndcond.Rows.Add(dr)
                End If

            Next

            dsTermsAndcond.Tables.Add(dtTermsAndcond)
        Catch ex As Exception
        End Try

        Try
            intRetVal = 0
            For intLnRow = 1 To grdGreyDetails.MaxRows
                grdGreyDetails.Row = intLnRow
                grdGreyDetails.Col = 1
                If Not Len(grdGreyDetails.Text) = 0 Then
                    dr = dtTermsAndcond.NewRow
                    grdGreyDetails.Row = intLnRow
                    grdGreyDetails.Col = 1
                    dr("Description") = Trim(grdGreyDetails.Text)
                    If Me.Tag = "Import" Then
                        dr("IND") = Trim("GI")
                    ElseIf Me.Tag = "Local" Then
                        dr("IND") = Trim("GL")
                    Else
                        dr("IND") = Trim("GP")
                    End If
                    dr("INDType") = strIndType
                    intRetVal = intRetVal + 1
                    dr("SLNO") = Val(intRetVal)
                    dr("CompanyID") = Val(txtCompany.Tag)
                    dr("OpType") = Trim(OpType)
                    dtTermsAndcond.Rows.Add(dr)
                End If

            Next

            dsTermsAndcond.Tables.Add(dtTermsAndcond)
        Catch ex As Exception
        End Try

        WovenServ = New WovenServ.WovenService
        Try
            ' PurTC receives the DataSet as XML through GetXMLDoc; an exception shows its message
            ' and returns with the form unchanged.
            strMaxRefVal = WovenServ.PurTC(GetXMLDoc(dsTermsAndcond))
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try
        Cursor = Cursors.Default
        ' An empty reply means success: history is written, the user is told, and the form is
        ' reset. Any other text is shown as the error, and the grids keep their content for
        ' another try.
        If Trim(strMaxRefVal) = "" Then
            Cursor = Cursors.Default
            HistorySave()
            MsgBox("Record Saved", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        Else
            MsgBox(strMaxRefVal, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        ' The service object is disposed and init is run only on success, because the error paths
        ' return before this point.
        WovenServ.Dispose()
        init()
    End Sub

    Private Sub blnFabAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnFabSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnTrimAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnTrimSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Enter or F2 opens the company lookup only while no company is set, that is, while the Tag
    ''' reads 0. Once a company is chosen, lookups stay off until txtCompany_KeyUp sees the box
    ''' emptied and resets the Tag to 0.
    ''' </summary>
    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If Val(txtCompany.Tag) <> 0 Then
            Exit Sub
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.F2 Then
            CompanyHelp(Trim(txtCompany.Text), False)
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label offers the same lookup under the same no-company-yet rule.
    ''' </summary>
    Private Sub lblGarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        If Not Val(txtCompany.Tag) = 0 Then Exit Sub
        CompanyHelp(Trim(txtCompany.Text), False)
    End Sub
    ''' <summary>
    ''' Adds one blank row at the bottom of the fabric grid.
    ''' </summary>
    Private Sub btnFabAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFabAdd.Click
        grdFabDetails.MaxRows += 1
    End Sub
    Private Sub btnFabSub_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFabSub.Click
        ' This guard keeps MaxRows from going below 0.
        If grdFabDetails.MaxRows = 0 Then
            Exit Sub
        End If
        ' Delete_Row is handed the active row and column COlINST first, and then the row count is
        ' cut by one. The trim, other and grey remove buttons follow the same pattern.
        Delete_Row(grdFabDetails.ActiveRow, grdFabDetails, COlINST)
        grdFabDetails.MaxRows = grdFabDetails.MaxRows - 1
    End Sub
    Private Sub btnTrimAdd_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrimAdd.Click
        grdTrimDetails.MaxRows = grdTrimDetails.MaxRows + 1
    End Sub
    Private Sub btnTrimSub_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrimSub.Click
        If grdTrimDetails.MaxRows = 0 Then
            Exit Sub
        End If
        Delete_Row(grdTrimDetails.ActiveRow, grdTrimDetails, COlINST)
        grdTrimDetails.MaxRows = grdTrimDetails.MaxRows - 1
    End Sub
    Private Sub btnOthAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOthAdd.Click
        grdOtherDetails.MaxRows = grdOtherDetails.MaxRows + 1
    End Sub
    Private Sub btnothSub_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnothSub.Click
        If grdOtherDetails.MaxRows = 0 Then
            Exit Sub
        End If
        Delete_Row(grdOtherDetails.ActiveRow, grdOtherDetails, COlINST)
        grdOtherDetails.MaxRows = grdOtherDetails.MaxRows - 1
    End Sub

    ''' <summary>
    ''' The repeat lookup is refused in Edit mode and once a repeat company is set. Clearing the box
    ''' through txtRepeat_KeyUp resets its Tag to 0 and allows the lookup again.
    ''' </summary>
    Private Sub txtRepeat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRepeat.KeyDown
        If OpType = "Edit" Or Not Val(txtRepeat.Tag) = 0 Then
            Exit Sub
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.F2 Then
            CompanyHelp(Trim(txtRepeat.Text), True)
        End If
    End Sub

    ''' <summary>
    ''' A label click runs the repeat lookup under the same conditions as txtRepeat_KeyDown.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        If OpType = "Edit" Or Not Val(txtRepeat.Tag) = 0 Then
            Exit Sub
        End If
        CompanyHelp(Trim(txtRepeat.Text), True)


    End Sub

    ''' <summary>
    ''' Runs on every activation and sets the captions and grid headings from the form's Tag. Import
    ''' and Local differ only in the main title. Any other Tag puts one heading on every label and
    ''' on the fabric grid, and removes the trim, other and grey tabs.
    ''' </summary>
    Private Sub frmInstructions_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Me.Tag = "Import" Then
            Label1.Text = "TERMS AND CONDITIONS  (Import)"
            Label3.Text = "Fabric Purchase Instructions"
            Label4.Text = "Trims Purchase Instructions"
            Label5.Text = "Others Purchase instructions"

            With grdFabDetails
                .Row = 0
                .Col = 1
                .Text = "Fabric Purchase Instructions"
            End With
            With grdTrimDetails
                .Row = 0
                .Col = 1
                .Text = "Trim Purchase Instructions"
            End With
            With grdOtherDetails
                .Row = 0
                .Col = 1
                .Text = "Other Purchase Instructions"
            End With
        ElseIf Me.Tag = "Local" Then
            Label1.Text = "TERMS AND CONDITIONS  (Local)"
            Label3.Text = "Fabric Purchase Instructions"
            Label4.Text = "Trims Purchase Instructions"
            Label5.Text = "Others Purchase instructions"

            With grdFabDetails
                .Row = 0
                .Col = 1
                .Text = "Fabric Purchase Instructions"
            End With
            With grdTrimDetails
                .Row = 0
                .Col = 1
                .Text = "Trim Purchase Instructions"
            End With
            With grdOtherDetails
                .Row = 0
                .Col = 1
                .Text = "Other Purchase Instructions"
            End With
        Else
            Label1.Text = "TERMS AND CONDITIONS"
            Label3.Text = "TERMS AND CONDITIONS"
            Label4.Text = "TERMS AND CONDITIONS"
            Label5.Text = "TERMS AND CONDITIONS"

            With grdFabDetails
                .Row = 0
                .Col = 1
                .Text = "TERMS AND CONDITIONS"
            End With

            TabControl1.TabPages.Remove(TabTrimInst)
            TabControl1.TabPages.Remove(TabOthinst)
            TabControl1.TabPages.Remove(TabGrey)
        End If
        ' The first tab's title follows Label3, which each branch above sets.
        TabControl1.TabPages(0).Text = Label3.Text
    End Sub

    ''' <summary>
    ''' When the text is empty or only spaces, the box is cleared and its Tag set to 0, which
    ''' reopens the lookup in txtCompany_KeyDown.
    ''' </summary>
    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Len(txtCompany.Text.Trim) = 0 Then
            txtCompany.Clear()
            txtCompany.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Same reset for the repeat box, which reopens the repeat lookup unless the form is in Edit
    ''' mode.
    ''' </summary>
    Private Sub txtRepeat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRepeat.KeyUp
        If Len(txtRepeat.Text.Trim) = 0 Then
            txtRepeat.Clear()
            txtRepeat.Tag = 0
        End If
    End Sub
    Private Sub btngreyadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngreyadd.Click
        grdGreyDetails.MaxRows += 1

    End Sub


    Private Sub btnGreySub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGreySub.Click
        If grdGreyDetails.MaxRows = 0 Then
            Exit Sub
        End If
        Delete_Row(grdGreyDetails.ActiveRow, grdGreyDetails, COlINST)
        grdGreyDetails.MaxRows = grdGreyDetails.MaxRows - 1
    End Sub

    ''' <summary>
    ''' When the active column is not 0, Row and Col are pointed at column COlINST of the active
    ''' row, and Row is then moved to the next row. These properties set the grid's working cell for
    ''' property access; no cell text is written here.
    ''' </summary>
    Private Sub grdFabDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdFabDetails.KeyDownEvent
        If Not grdFabDetails.ActiveCol = 0 Then
            grdFabDetails.Row = grdFabDetails.ActiveRow
            grdFabDetails.Col = COlINST
            grdFabDetails.Row = grdFabDetails.ActiveRow + 1
        End If
    End Sub

    Private Sub grdFabDetails_KeyPressEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyPressEvent) Handles grdFabDetails.KeyPressEvent

    End Sub
    ''' <summary>
    ''' Writes one history entry through Common.SaveHistory after a successful save. The transaction
    ''' type comes from OpType (Save or Delete), and the track-changes note is cut to its first 200
    ''' characters, so a 250-character note keeps 200.
    ''' </summary>
    Private Sub HistorySave()
        Common.History_Form_Id = Common.FORMID.TermsAndConditions
        Common.History_Transaction_Comments = "Company : " & Trim(txtCompany.Text)
        Common.History_Transaction_Type = OpType
        Common.History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
        Common.SaveHistory()
    End Sub

    ''' <summary>
    ''' Stores the typed note in the label's Tag for HistorySave. Cancelling InputBox returns an
    ''' empty string and clears the note, and init also clears it.
    ''' </summary>
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub
End Class
