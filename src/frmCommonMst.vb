''' <summary>
''' Edits one of several simple master lists, chosen by the string in Me.Tag; every handler switches
''' on it to pick labels, field lengths, table and column names, service methods, report columns and
''' history values. The toolbar handler drives the flow. Add or Edit sets OpType and unlocks the
''' fields. Save validates, builds a one-row DataSet and sends its XML to the matching WovenService
''' save method. Help runs a clsGblSearch lookup that puts the text in txt and the record id in
''' txt.Tag, and Delete sends that id to the service. txt.Tag and OpType are the state shared by all
''' paths, and Retrieve only runs while OpType is empty. For Trim Description, a supplier grid is
''' loaded once, and its ticked rows are linked to the saved record through a stored procedure.
''' </summary>
Public Class frmCommonMst
    ''' <summary>
    ''' Set to "New", "Edit" or "Delete" by the toolbar. It is cleared after a successful save, on
    ''' Mode and Help, and after a retrieve that finds an id. CommonSave writes it into every row it
    ''' sends, and HistorySave records it as the transaction type. Retrieve refuses to run while it
    ''' holds any text.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' Built in Load at size 10, bold and regular, from the form's own font name. The radio
    ''' CheckedChanged handlers swap them in, together with blue or black text, to show which option
    ''' is active.
    ''' </summary>
    Dim SelectedFont As Font
    Dim unSelectedFont As Font
    ''' <summary>
    ''' Column indexes of the supplier grid. Column 1 holds the tick (1 or 0). Column 2 holds the
    ''' supplier name, with its AccId in the cell tag. Column 3 holds the city. Column 4 is a combo
    ''' whose selection is 0 for "Local" and 1 for anything else.
    ''' </summary>
    Const COLSEL = 1
    Const COLSUPP = 2
    Const COLCITY = 3
    Const COLTYPE = 4

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmCommonMst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The event args are built by hand from the first button, so the same handler that serves
        ' real clicks puts the form into that button's starting state on load, but only if the
        ' button is visible.
        Dim ab As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
        If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, ab)
        tbrGeneral.Buttons(9).Visible = True
        ' The fonts are created after that simulated click, so they exist only from this point on.
        SelectedFont = New Font(Me.Font.Name, 10, FontStyle.Bold)
        unSelectedFont = New Font(Me.Font.Name, 10, FontStyle.Regular)
        ' The supplier grid is filled only here and only for Trim Description, so its rows stay in
        ' place across saves and clears; only the ticks change. The panel starts enabled with
        ' OpType "New", so a first Trim Description entry can be saved without pressing Add.
        If Me.Tag = "Trim Description" Then
            LoadSuppGrid()
            PnlGrdSupp.Enabled = True
            OpType = "New"
        End If
        ' Division and Sample hide button 9 from the start. Activated, Mode and Retrieve hide it
        ' again, because Clear makes it visible for every master except Division.
        If Me.Tag = "Division" Or Me.Tag = "Sample" Then
            tbrGeneral.Buttons(9).Visible = False
        End If
    End Sub

    Private Sub AlterForm_Design()
        Me.Size = New System.Drawing.Size(595, 213)
        Panel1.Size = New System.Drawing.Size(488, 49)
        Panel1.Location = New System.Drawing.Point(48, 94)
        txt.Location = New System.Drawing.Point(138, 15)
        lbl.Location = New System.Drawing.Point(5, 15)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Location = New System.Drawing.Point(212, 205)

    End Sub

    ''' <summary>
    ''' Me.Tag chooses which master the form edits. This runs on every activation, not only the
    ''' first. These settings are reapplied each time the form regains focus, except that for Trim
    ''' Description rad1 is checked only while no option is checked.
    ''' </summary>
    Private Sub frmCommonMst_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        Select Case Me.Tag
            Case "Division"
                lbl.Text = "Division"
                txt.MaxLength = 20
                tbrGeneral.Buttons(9).Visible = False
            Case "Season"
                lbl.Text = "Season"
                txt.MaxLength = 20
            Case "Stylish"
                lbl.Text = "Stylish"
                txt.MaxLength = 50
            Case "Sample"
                lbl.Text = "Sample Type"
                txt.MaxLength = 20
                tbrGeneral.Buttons(9).Visible = False
            Case "Yarn Type"
                lbl.Text = "Yarn Type"
                txt.MaxLength = 50
            Case "Fabric Type"
                lbl.Text = "Fabric Type"
                txt.MaxLength = 50
            Case "Weave Type"
                lbl.Text = "Weave Type"
                txt.MaxLength = 50
            Case "Trim Description"
                lbl.Text = "Trim Description"
                txt.MaxLength = 50
                rad1.Visible = True
                rad2.Visible = True
                rad3.Visible = True
                ' The default applies only when no option is checked, so the user's
                ' Trim/Packing/Others choice survives focus changes. Save, Retrieve and RepPrint
                ' all read this choice to pick the type code (T, P or O).
                If Not (rad1.Checked Or rad2.Checked Or rad3.Checked) Then rad1.Checked = True
                rad1.Text = "Trim"
                rad2.Text = "Packing"
                rad3.Text = "Others"
                PnlGrdSupp.Visible = True
            Case "Track Name"
                lbl.Text = "Track Desc"
                txt.MaxLength = 25
            Case "Component"
                lbl.Text = "Component"
                txt.MaxLength = 50
                ' Component forces rad1 on every activation, so after the form regains focus,
                ' searches, saves and deletes use type code C until the user picks the other
                ' option again.
                rad1.Checked = True
            Case "Count Construction"
                lbl.Text = "Count"
                txt.MaxLength = 50
                ' Reed and pick are hidden for Count Construction, but CommonSave still appends
                ' their text to CntCns whenever it is not empty. In this mode only Retrieve,
                ' through CountMaster, puts text in them; Clear empties them.
                lblReed.Visible = False
                lblReed.Text = "Reed"
                lblPick.Text = "Pick"
                lblPick.Visible = False
                txtPick.Visible = False
                txtReed.Visible = False
                Panel1.Height = 100
            Case "Content"
                lbl.Text = "Composition"
                txt.MaxLength = 35
            Case "Tax"
                lbl.Text = "Tax Name"
                txt.MaxLength = 25
                ' Tax reuses the reed and pick boxes as tax and surcharge percentages.
                ' SaveValidation, CommonSave, Retrieve and RepPrint all read them with that
                ' meaning while Me.Tag is "Tax".
                lblReed.Visible = True
                lblReed.Text = "Tax Per"
                lblPick.Visible = True
                lblPick.Text = "Sur Per"
                txtPick.Visible = True
                txtReed.Left = 75
                txtPick.Left = 250
                txtReed.Visible = True
                Panel1.Height = 100

        End Select
        ' The focus call is guarded because Focus on a disabled control has no effect.
        If txt.Enabled = True Then txt.Focus()

    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each failing branch leaves through Exit Function
    ''' without setting a value, so the Boolean default False is returned, and CommonSave stops.
    ''' </summary>
    Private Function SaveValidation() As Boolean
        ' Trim makes text of only spaces count as empty; "   " fails the same way as "".
        If Len(Trim(txt.Text)) < 1 Then
            Dim msg As Object
            msg = "Please Enter the " & Me.Tag
            MsgBox(msg, MsgBoxStyle.Critical, Me.Text)
            ' The message appears both in a box and through ShowError on txt. txt_LostFocus calls
            ' DisposeError to remove it once the user leaves the box.
            ShowError(txt, msg)
            txt.Focus()
            Exit Function
        End If

        If Me.Tag = "Tax" Then
            ' Val returns 0 for empty or non-numeric text, so "", "abc" and a real rate of 0 are
            ' all rejected. Val("12.5%") gives 12.5 and passes.
            If Val(txtReed.Text) = 0 Then
                MsgBox("Please Enter the Tax Percentage", MsgBoxStyle.Critical, Me.Text)
                txtReed.Focus()
                Exit Function
            End If

            If Val(txtPick.Text) = 0 Then
                MsgBox("Please Enter the Sur Charge Percentage", MsgBoxStyle.Critical, Me.Text)
                txtPick.Focus()
                Exit Function
            End If
        End If

        Return True


    End Function

    ''' <summary>
    ''' Builds a DataTable with the name and columns expected for the current Me.Tag, and adds one
    ''' row holding the trimmed text, the id from txt.Tag and OpType. It wraps the table in DataSet
    ''' "Common" and sends its XML to the matching save method. For every master except Trim
    ''' Description, an empty result means success; a Trim Description New result is read as the new
    ''' id. On success the history is written, the form is cleared and the fields are locked again.
    ''' </summary>
    Private Sub CommonSave()
        Dim Row As DataRow
        Dim ds As New DataSet("Common")
        Dim Dt As DataTable

        If Me.SaveValidation = False Then Exit Sub

        ' The cursor is put back to Default on each exit path below, including the error branches.
        Me.Cursor = Cursors.AppStarting
        Select Case Me.Tag
            Case "Division"
                Dt = New DataTable("tblDivisionMst")
                With Dt
                    .Columns.Add("DivId", System.Type.GetType("System.Int64"))
                    .Columns.Add("Division", System.Type.GetType("System.String"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("Division") = Trim(txt.Text)
                ' Val(txt.Tag) is 0 when the tag is empty after Add or Clear, so a new record goes
                ' out with id 0 and OpType "New". After a Retrieve, the tag holds the found id for
                ' an edit.
                Row.Item("DivId") = Val(txt.Tag)
                Row.Item("OpType") = OpType
            Case "Season"
                Dt = New DataTable("tblSeasonMst")

                With Dt
                    .Columns.Add("SeasonId", System.Type.GetType("System.Int64"))
                    .Columns.Add("Season", System.Type.GetType("System.String"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("Season") = Trim(txt.Text)
                Row.Item("SeasonId") = Val(txt.Tag)
                Row.Item("OpType") = OpType

            Case "Stylish"
                Dt = New DataTable("tblStylishMst")
                With Dt
                    .Columns.Add("StylishId", System.Type.GetType("System.Int64"))
                    .Columns.Add("StylishDesc", System.Type.GetType("System.String"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("StylishDesc") = Trim(txt.Text)
                Row.Item("StylishId") = Val(txt.Tag)
                Row.Item("OpType") = OpType

            Case "Sample"
                Dt = New DataTable("tblSampleTypeMst")

                With Dt
                    .Columns.Add("STypeId", System.Type.GetType("System.Int64"))
                    .Columns.Add("SampleType", System.Type.GetType("System.String"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("SampleType") = Trim(txt.Text)
                Row.Item("STypeId") = Val(txt.Tag)
                Row.Item("OpType") = OpType

            Case "Yarn Type"
                ' Yarn, fabric, weave and trim types share tblTypeMst and rTypeSave. Only the Type
                ' code tells them apart: Y here, F and W below, and T, P or O for Trim Description
                ' from the radio buttons.
                Dt = New DataTable("tblTypeMst")
                With Dt
                    .Columns.Add("ItemType", System.Type.GetType("System.String"))
                    .Columns.Add("TypeID", System.Type.GetType("System.Int64"))
                    .Columns.Add("Type", System.Type.GetType("System.String"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("ItemType") = Trim(txt.Text)
                Row.Item("TypeId") = Val(txt.Tag)
                Row.Item("Type") = "Y"
                Row.Item("OpType") = OpType

            Case "Fabric Type"
                Dt = New DataTable("tblTypeMst")
                With Dt
                    .Columns.Add("ItemType", System.Type.GetType("System.String"))
                    .Columns.Add("TypeID", System.Type.GetType("System.Int64"))
                    .Columns.Add("Type", System.Type.GetType("System.String"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("ItemType") = Trim(txt.Text)
                Row.Item("TypeId") = Val(txt.Tag)
                Row.Item("Type") = "F"
                Row.Item("OpType") = OpType

            Case "Weave Type"
                Dt = New DataTable("tblTypeMst")
                With Dt
                    .Columns.Add("ItemType", System.Type.GetType("System.String"))
                    .Columns.Add("TypeID", System.Type.GetType("System.Int64"))
                    .Columns.Add("Type", System.Type.GetType("System.String"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("ItemType") = Trim(txt.Text)
                Row.Item("TypeId") = Val(txt.Tag)
                Row.Item("Type") = "W"
                Row.Item("OpType") = OpType

            Case "Trim Description"
                Dt = New DataTable("tblTypeMst")
                With Dt
                    .Columns.Add("ItemType", System.Type.GetType("System.String"))
                    .Columns.Add("TypeID", System.Type.GetType("System.Int64"))
                    .Columns.Add("Type", System.Type.GetType("System.String"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("ItemType") = Trim(txt.Text)
                Row.Item("TypeId") = Val(txt.Tag)
                ' rad3 is the fallback. If neither rad1 nor rad2 is checked, the code is O, the
                ' same rule Retrieve uses when it searches.
                If rad1.Checked Then
                    Row.Item("Type") = "T"
                ElseIf rad2.Checked Then
                    Row.Item("Type") = "P"
                Else
                    Row.Item("Type") = "O"
                End If
                Row.Item("OpType") = OpType

            Case "Track Name"
                Dt = New DataTable("tblTrackMst")
                With Dt
                    .Columns.Add("TrackName", System.Type.GetType("System.String"))
                    .Columns.Add("TrackId", System.Type.GetType("System.Int64"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("TrackName") = Trim(txt.Text)
                Row.Item("TrackId") = Val(txt.Tag)
                Row.Item("OpType") = OpType

            Case "Component"
                Dt = New DataTable("tblComponentMst")
                With Dt
                    .Columns.Add("Component", System.Type.GetType("System.String"))
                    .Columns.Add("ComponentId", System.Type.GetType("System.Int64"))
                    .Columns.Add("Type", System.Type.GetType("System.String"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("Component") = Trim(txt.Text)
                Row.Item("ComponentId") = Val(txt.Tag)
                ' Any state other than rad1 gives M. CommonDelete and Retrieve use the same rule,
                ' so the record saved, found or deleted follows the same radio choice.
                If rad1.Checked Then
                    Row.Item("Type") = "C"
                Else
                    Row.Item("Type") = "M"
                End If
                Row.Item("OpType") = OpType

            Case "Count Construction"
                Dt = New DataTable("tblCountMst")
                With Dt
                    .Columns.Add("Counts", System.Type.GetType("System.String"))
                    .Columns.Add("CntCns", System.Type.GetType("System.String"))
                    .Columns.Add("Reed", System.Type.GetType("System.String"))
                    .Columns.Add("Pick", System.Type.GetType("System.String"))
                    .Columns.Add("CountId", System.Type.GetType("System.Int64"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("Counts") = Trim(txt.Text)
                Dim CntCns As String
                ' The display string is the count followed by " R" plus the reed and " P" plus the
                ' pick, each only when non-empty. For example, count 40s, reed 120 and pick 80
                ' give "40s R120 P80"; count 40s with only pick 60 gives "40s P60"; with both
                ' empty it is just "40s".
                If Len(Trim(txtReed.Text)) > 0 Then CntCns = " R" & Trim(txtReed.Text)
                If Len(Trim(txtPick.Text)) > 0 Then CntCns = CntCns & " P" & Trim(txtPick.Text)
                Row.Item("CntCns") = Trim(txt.Text) & CntCns
                Row.Item("Reed") = Trim(txtReed.Text)
                Row.Item("Pick") = Trim(txtPick.Text)
                Row.Item("CountId") = Val(txt.Tag)
                Row.Item("OpType") = OpType

            Case "Content"
                Dt = New DataTable("tblContentMst")
                With Dt
                    .Columns.Add("Content", System.Type.GetType("System.String"))
                    .Columns.Add("ContentId", System.Type.GetType("System.Int64"))
                    .Columns.Add("Type", System.Type.GetType("System.String"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("Content") = Trim(txt.Text)
                Row.Item("ContentId") = Val(txt.Tag)
                ' Content rows are always sent with Type T, whatever radio is checked. Retrieve
                ' and RepPrint, by contrast, choose F, T or Y from the radios.
                Row.Item("Type") = "T"
                Row.Item("OpType") = OpType

            Case "Tax"
                Dt = New DataTable("tblTaxMst")
                With Dt
                    .Columns.Add("TaxName", System.Type.GetType("System.String"))
                    .Columns.Add("TaxId", System.Type.GetType("System.Int64"))
                    .Columns.Add("TaxPer", System.Type.GetType("System.Double"))
                    .Columns.Add("SurPer", System.Type.GetType("System.Double"))
                    .Columns.Add("OpType", System.Type.GetType("System.String"))
                End With

                Row = Dt.NewRow
                Row.Item("TaxName") = Trim(txt.Text)
                Row.Item("TaxId") = Val(txt.Tag)
                ' Val keeps only the leading numeric part of the text, and SaveValidation has
                ' already rejected a value of 0 for both percentages.
                Row.Item("TaxPer") = Val(txtReed.Text)
                Row.Item("SurPer") = Val(txtPick.Text)
                Row.Item("OpType") = OpType
        End Select

        Dt.Rows.Add(Row)
        ds.Tables.Add(Dt)
        Dim method, Result As String
        method = CreateFileName("CommonMasterSave")
        Dim Service As New WovenServ.WovenService
        Try

            ' Every case sends the same GetXMLDoc serialisation of the one-row DataSet, so the
            ' server method is the only thing chosen here. The four tblTypeMst masters share
            ' rTypeSave.
            Select Case Me.Tag
                Case "Division"
                    Result = Service.rDivisionSave(GetXMLDoc(ds))
                Case "Season"
                    Result = Service.rSeasonSave(GetXMLDoc(ds))
                Case "Stylish"
                    Result = Service.rStylishSave(GetXMLDoc(ds))
                Case "Yarn Type"
                    Result = Service.rTypeSave(GetXMLDoc(ds))
                Case "Fabric Type"
                    Result = Service.rTypeSave(GetXMLDoc(ds))
                Case "Weave Type"
                    Result = Service.rTypeSave(GetXMLDoc(ds))
                Case "Trim Description"
                    Result = Service.rTypeSave(GetXMLDoc(ds))
                Case "Track Name"
                    Result = Service.rTrackSave(GetXMLDoc(ds))
                Case "Component"
                    Result = Service.rComponentSave(GetXMLDoc(ds))
                Case "Count Construction"
                    Result = Service.rCountSave(GetXMLDoc(ds))
                Case "Content"
                    Result = Service.rContentSave(GetXMLDoc(ds))
                Case "Tax"
                    Result = Service.TaxSave(GetXMLDoc(ds))
                Case "Sample"
                    Result = Service.rSampleTypeSave(GetXMLDoc(ds))


            End Select


        Catch ex As Exception
            ' On a service exception nothing is written or cleared. OpType and the unlocked fields
            ' stay as they were, so the user can correct the input and save again.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' HistorySave reads txt.Text, OpType and the track-changes note, so it has to run before
        ' Clear empties them and before OpType is reset below.
        HistorySave()
        ' For Trim Description, on New the save result is parsed as the id of the record just
        ' created, and the supplier links are written against that id; a result that gives no id
        ' is shown as the error. On Edit the result is not read, and the id already in txt.Tag is
        ' used.
        If Me.Tag = "Trim Description" Then
            If OpType = "New" Then
                If Val(Result) = 0 Then
                    MsgBox(Result, MsgBoxStyle.Critical, Me.Text)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                SaveSupplier(Val(Result))
            Else
                SaveSupplier(Val(txt.Tag))
            End If
            MsgBox("Records Saved", MsgBoxStyle.Information, Me.Text)
            Clear()
        Else
            ' For the other masters, an empty or blank result is success. Any text is shown as the
            ' server's message, and the form stays in its editing state with OpType unchanged.
            If Trim(Result) = "" Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                Clear()
            Else
                MsgBox(Result, MsgBoxStyle.Critical, Me.Text)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If
        Service.Dispose()
        OpType = ""
        EnaDis(True)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then sends Val(txt.Tag) to the delete method for the current master.
    ''' Component also passes C or M, taken from rad1 as in save and search. An empty result means
    ''' the record was deleted; the history is then written and the form cleared. Any other text is
    ''' shown as the error.
    ''' </summary>
    Private Sub CommonDelete()
        Dim Service As New WovenServ.WovenService
        ' The box offers only Yes and No, so anything other than No goes ahead with the delete.
        If MsgBox("Are You sure to Delete (Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        Dim Result, CompType As String
        Me.Cursor = Cursors.AppStarting
        Try
            Select Case Me.Tag
                Case "Division"
                    Result = Service.rDivisionDel(Val(txt.Tag))
                Case "Season"
                    Result = Service.rSeasonDel(Val(txt.Tag))
                Case "Stylish"
                    Result = Service.rStylishDel(Val(txt.Tag))
                Case "Yarn Type"
                    Result = Service.rTypeDel(Val(txt.Tag))
                Case "Fabric Type"
                    Result = Service.rTypeDel(Val(txt.Tag))
                Case "Weave Type"
                    Result = Service.rTypeDel(Val(txt.Tag))
                Case "Trim Description"
                    Result = Service.rTypeDel(Val(txt.Tag))
                Case "Track Name"
                    Result = Service.rTrackDel(Val(txt.Tag))
                Case "Component"
                    ' The type code must match the one used when the component was searched,
                    ' because the delete call takes both the id and the code.
                    If rad1.Checked Then
                        CompType = "C"
                    Else
                        CompType = "M"
                    End If
                    Result = Service.rComponentDel(Val(txt.Tag), CompType)
                Case "Count Construction"
                    Result = Service.rCountDel(Val(txt.Tag))
                Case "Content"
                    Result = Service.rContentDel(Val(txt.Tag))
                Case "Tax"
                    Result = Service.TaxMstDel(Val(txt.Tag))
                Case "Sample"
                    Result = Service.rSampleTypeDel(Val(txt.Tag))

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Unlike CommonSave, this calls HistorySave only after a confirmed delete. OpType is
        ' "Delete" here, as set by the toolbar before the call, and Clear has not yet run.
        If Result = "" Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            HistorySave()
            Clear()
        Else
            MsgBox(Result, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        EnaDis(True)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns the form to its idle state. It empties the inputs and the id in txt.Tag, restores
    ''' the toolbar with ToolbarWhenLoad, locks the fields and drops any pending track-changes note.
    ''' It leaves OpType and the supplier grid ticks alone; the callers reset those where needed.
    ''' </summary>
    Private Sub Clear()
        txt.Text = ""
        txt.Tag = ""
        txtPick.Clear()
        txtReed.Clear()
        ToolbarWhenLoad(tbrGeneral)
        ' Button 9 is shown for every master and then hidden again only for Division. Other
        ' masters that need it hidden rely on Activated, Mode or Retrieve.
        tbrGeneral.Buttons(9).Visible = True
        EnaDis(True)
        Select Case LCase(Me.Tag)
            Case "division"
                tbrGeneral.Buttons(9).Visible = False
        End Select
        LabelTrackChanges.Tag = ""
        txtFocus.Focus()
    End Sub

    ''' <summary>
    ''' True makes the three inputs read-only and False unlocks them. Add and Edit call it with
    ''' False; save, delete, clear and a successful retrieve call it with True.
    ''' </summary>
    Private Sub EnaDis(ByVal EnaValue As Boolean)
        txt.ReadOnly = EnaValue
        txtReed.ReadOnly = EnaValue
        txtPick.ReadOnly = EnaValue
    End Sub

    ''' <summary>
    ''' Dispatches on the button's Tag string rather than its index. Reordering the buttons keeps
    ''' this handler working, but Load and KeyDown pick buttons by index and would then fire
    ''' different actions.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim Tool As ToolBarButton
        Tool = e.Button
        Dim frmRep As frmReports
        Select Case Tool.Tag
            Case "Add"
                ' Add clears first, so txt.Tag is empty and the next save goes out as a new record
                ' with id 0.
                Clear()
                EnaDis(False)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                If txt.Enabled = True Then txt.Focus()
                If PnlGrdSupp.Visible = True Then PnlGrdSupp.Enabled = True

            Case "Edit"
                ' Edit keeps txt.Text and txt.Tag as they are, so it works on whatever record an
                ' earlier Help retrieve loaded.
                OpType = "Edit"
                EnaDis(False)
                ToolbarWhenAdd(tbrGeneral)
                If txt.Enabled = True Then txt.Focus()
                If PnlGrdSupp.Visible = True Then PnlGrdSupp.Enabled = True

            Case "Delete"
                OpType = "Delete"
                CommonDelete()

            Case "Exit"
                Me.Close()

            Case "Save"
                ' The supplier ticks are cleared and the grid is locked after every save attempt,
                ' whether or not CommonSave reported success.
                CommonSave()
                If Me.Tag = "Trim Description" Then ClearSelect()
                If PnlGrdSupp.Visible = True Then PnlGrdSupp.Enabled = False

            Case "Mode"
                ' Mode abandons the current entry after confirmation. It clears the form, resets
                ' OpType so Retrieve can run again, and unticks and locks the supplier grid.
                If MsgBox("Do You Want to Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Clear()
                OpType = ""
                If Me.Tag = "Trim Description" Then ClearSelect()
                If PnlGrdSupp.Visible = True Then PnlGrdSupp.Enabled = False
                If Me.Tag = "Division" Or Me.Tag = "Sample" Then
                    tbrGeneral.Buttons(9).Visible = False
                End If
                txtFocus.Focus()

            Case "Help"
                ' Help clears OpType first because Retrieve exits while OpType is set. This
                ' discards any pending Add or Edit state.
                OpType = ""
                Retrieve()

            Case "Print"
                ' Stylish has no report, so Print does nothing for it.
                If Me.Tag <> "Stylish" Then
                    RepPrint()
                    If RepPrint() = False Then
                        MsgBox("Datas Not Found", MsgBoxStyle.OkOnly, Me.Text)
                        Exit Sub
                    Else
                        frmRep = New frmReports()
                        ' The report is the HTML file that RepPrint writes under
                        ' CommonAppDataPath, opened in the browser control of a new frmReports
                        ' window.
                        frmRep.WebControl.Navigate2(Application.CommonAppDataPath + "\Report.html")
                        frmRep.Show()
                    End If
                End If
        End Select

        Tool = Nothing
    End Sub

    ''' <summary>
    ''' Runs a clsGblSearch lookup for the current master, using the trimmed text as the starting
    ''' filter. It copies the chosen record's text into txt and its id into txt.Tag, and for Count
    ''' Construction and Tax also fills the reed and pick boxes. A positive id switches the toolbar
    ''' to edit/delete mode and locks the fields. Delete is hidden when ChkDel, or Check4Del for
    ''' Division, returns True.
    ''' </summary>
    Private Sub Retrieve()
        ' The guard keeps a label click from overwriting unsaved input during Add or Edit. Help
        ' clears OpType itself before calling.
        If OpType <> "" Then Exit Sub
        Dim ObjSearch As New clsGblSearch
        Dim strType As String
        Me.Cursor = Cursors.AppStarting
        Try
            Select Case Me.Tag
                Case "Division"
                    Dim D As New clsGblSearch.DivisionType
                    D = ObjSearch.DivisionMaster(Trim(txt.Text))
                    txt.Text = Trim(D.Division)
                    txt.Tag = Val(D.DivId)
                    D = Nothing

                Case "Season"
                    Dim D As New clsGblSearch.SeasonType
                    D = ObjSearch.SeasonMaster(Trim(txt.Text))
                    txt.Text = Trim(D.Season)
                    txt.Tag = Val(D.SeasonId)
                    D = Nothing

                Case "Stylish"
                    Dim D As New clsGblSearch.StylishType
                    D = ObjSearch.StylishMaster(Trim(txt.Text))
                    txt.Text = Trim(D.StylishDesc)
                    txt.Tag = Val(D.StylishId)
                    tbrGeneral.Buttons(9).Visible = False
                    D = Nothing

                Case "Sample"
                    Dim D As New clsGblSearch.SType
                    D = ObjSearch.SampleTypeMaster(Trim(txt.Text))
                    ' Any exception while copying the Sample result is swallowed here, so it never
                    ' reaches the outer handler's message box.
                    Try
                        txt.Text = D.SampleType.Trim
                        txt.Tag = Val(D.STypeId)
                        D = Nothing
                    Catch ex As Exception

                    End Try

                Case "Yarn Type"
                    Dim D As New clsGblSearch.ItemType
                    D = ObjSearch.ItemTypeMaster(Trim(txt.Text), True, "Y", True)
                    txt.Text = Trim(D.ItemType)
                    txt.Tag = Val(D.TypeId)
                    D = Nothing

                Case "Fabric Type"
                    Dim D As New clsGblSearch.ItemType
                    D = ObjSearch.ItemTypeMaster(Trim(txt.Text), True, "F", True)
                    txt.Text = Trim(D.ItemType)
                    txt.Tag = Val(D.TypeId)
                    D = Nothing

                Case "Weave Type"
                    Dim D As New clsGblSearch.ItemType
                    D = ObjSearch.ItemTypeMaster(Trim(txt.Text), True, "W", True)
                    txt.Text = Trim(D.ItemType)
                    txt.Tag = Val(D.TypeId)
                    D = Nothing

                Case "Trim Description"
                    Dim D As New clsGblSearch.ItemType
                    ' Same radio-to-code rule as the save: rad1 gives T, rad2 gives P, and
                    ' anything else gives O.
                    If rad1.Checked Then
                        strType = "T"
                    ElseIf rad2.Checked Then
                        strType = "P"
                    Else
                        strType = "O"
                    End If
                    D = ObjSearch.ItemTypeMaster(Trim(txt.Text), True, strType, True)
                    txt.Text = Trim(D.ItemType)
                    txt.Tag = Val(D.TypeId)
                    D = Nothing
                    ' The ticks are cleared before they are re-applied from TblSupType for the
                    ' found id, so the grid shows only the loaded record's suppliers.
                    ClearSelect()
                    RetrieveSuppGrid()

                Case "Track Name"
                    Dim D As New clsGblSearch.TrackNames
                    D = ObjSearch.TrackMaster(Trim(txt.Text))
                    txt.Text = Trim(D.TrackName)
                    txt.Tag = Val(D.TrackId)
                    D = Nothing

                Case "Component"
                    Dim D As New clsGblSearch.ComponentType
                    If rad1.Checked Then
                        ' Component's type code is passed already wrapped in single quotes, unlike
                        ' the bare letters the other searches pass.
                        strType = "'C'"
                    Else
                        strType = "'M'"
                    End If
                    D = ObjSearch.ComponentMaster(Trim(txt.Text), "", False, 0, strType)
                    txt.Text = Trim(D.Component)
                    txt.Tag = Val(D.ComponentId)
                    D = Nothing

                Case "Count Construction"
                    Dim D As New clsGblSearch.CountType
                    D = ObjSearch.CountMaster(Trim(txt.Text), True)
                    ' Count Construction copies the values without Trim, and puts the id into the
                    ' tag directly instead of through Val.
                    txt.Text = D.Count
                    txt.Tag = D.CountId
                    txtReed.Text = D.Reed
                    txtPick.Text = D.Pick
                    D = Nothing

                Case "Content"
                    Dim D As New clsGblSearch.ContentType
                    Dim Type1 As Char
                    ' Later Ifs override earlier ones, so the order sets precedence. If more than
                    ' one radio were checked, rad2 (T) would win over rad3 (Y), which would win
                    ' over rad1 (F).
                    If rad1.Checked Then Type1 = "F"
                    If rad3.Checked Then Type1 = "Y"
                    If rad2.Checked Then Type1 = "T"
                    D = ObjSearch.ContentMaster(Trim(txt.Text), True, Type1, True)
                    txt.Text = Trim(D.Content)
                    txt.Tag = Trim(D.ContentId)
                    D = Nothing

                Case "Tax"
                    Dim D As New clsGblSearch.TaxType
                    D = ObjSearch.TaxMaster(Trim(txt.Text))
                    ' Tax copies nothing unless the search reports success through Ret, so a
                    ' failed lookup leaves the current text and id untouched.
                    If D.Ret = True Then
                        txt.Text = Trim(D.TaxName)
                        txt.Tag = Val(D.TaxID)
                        txtReed.Text = Val(D.taxPer)
                        txtPick.Text = Val(D.SurCharge)
                    End If
            End Select
            ' A positive tag is the sign that a record was found. An empty or 0 tag leaves the
            ' toolbar, the lock state and OpType as they were.
            If Val(txt.Tag) > 0 Then
                ToolbarWhenEditOrDelete(tbrGeneral)
                If ChkDel() = True Then
                    tbrGeneral.Buttons(2).Visible = False  '' Delete Tool Bar Button
                End If
                EnaDis(True)
                OpType = ""
            End If

            ' Division has no case in ChkDel, so its delete check is made here against its own
            ' view name.
            If Me.Tag = "Division" Then
                If Check4Del("mstvdivision", Val(txt.Tag)) = True Then
                    tbrGeneral.Buttons(2).Visible = False  ''Delete Tool Bar Button
                End If
            End If
            If Me.Tag = "Division" Or Me.Tag = "Sample" Or Me.Tag = "Stylish" Then
                tbrGeneral.Buttons(9).Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' The cursor is reset only on the normal path here, or in the Catch block after an error.
        ObjSearch = Nothing
        txtFocus.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1 to 0, F2 to 8, F3 to 1, F5 to 5, F6 to 2,
    ''' F7 to 9, F8 to 7 and F9 to 4. Each key fires the click handler only when its button is
    ''' visible, so hidden actions cannot be reached from the keyboard either. Form.KeyDown receives
    ''' these keys while a child control has focus only if KeyPreview is on.
    ''' </summary>
    Private Sub frmCommonMst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim ab As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, ab)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim ac As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, ac)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim ad As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, ad)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim af As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(sender, af)
        End If
        If e.KeyCode = Keys.F7 Then
            Dim ah As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then tbrGeneral_ButtonClick(sender, ah)

        End If

        If e.KeyCode = Keys.F8 Then
            Dim am As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then tbrGeneral_ButtonClick(sender, am)
        End If

        If e.KeyCode = Keys.F9 Then
            Dim An As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(sender, An)
        End If

        If e.KeyCode = Keys.F2 Then

            Dim ap As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then tbrGeneral_ButtonClick(sender, ap)
        End If
    End Sub
    ''' <summary>
    ''' Selecting the whole text on focus lets a new search term or name replace the old one as soon
    ''' as typing starts.
    ''' </summary>
    Private Sub txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt.GotFocus
        txt.SelectionStart = 0
        txt.SelectionLength = Len(txt.Text)
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab, so it moves the focus to the next control in tab order instead of
    ''' doing nothing in a single-line box.
    ''' </summary>
    Private Sub txtReed_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReed.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub txtPick_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPick.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' Removes the error marker that SaveValidation placed with ShowError once the user leaves the
    ''' field; the same applies to the other two boxes below.
    ''' </summary>
    Private Sub txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt.LostFocus
        DisposeError()
    End Sub

    Private Sub txtPick_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPick.LostFocus
        DisposeError()
    End Sub

    Private Sub txtReed_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReed.LostFocus
        DisposeError()
    End Sub

    ''' <summary>
    ''' Each radio restyles only itself. When a neighbour is checked, the one that becomes unchecked
    ''' gets its own CheckedChanged event and returns to the regular black style.
    ''' </summary>
    Private Sub rad1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad1.CheckedChanged
        If rad1.Checked Then
            rad1.Font = SelectedFont
            rad1.ForeColor = System.Drawing.Color.Blue
        Else
            rad1.Font = unSelectedFont
            rad1.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    Private Sub rad2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad2.CheckedChanged
        If rad2.Checked Then
            rad2.Font = SelectedFont
            rad2.ForeColor = System.Drawing.Color.Blue
        Else
            rad2.Font = unSelectedFont
            rad2.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    Private Sub rad3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad3.CheckedChanged
        If rad3.Checked Then
            rad3.Font = SelectedFont
            rad3.ForeColor = System.Drawing.Color.Blue
        Else
            rad3.Font = unSelectedFont
            rad3.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label is a shortcut to the same search as Help. Because Retrieve is guarded, it
    ''' does nothing while OpType is set.
    ''' </summary>
    Private Sub lbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl.Click
        Retrieve()
    End Sub

    Private Sub Print()

    End Sub

    ''' <summary>
    ''' Fetches the list for the current master as XML from the service, then writes Report.html
    ''' under CommonAppDataPath as a numbered table with one data column, or three for Tax. The
    ''' result is set to True only after a table came back and its rows were added. Sample and
    ''' Division return False at once, and an exception while fetching gives False after a message.
    ''' </summary>
    Private Function RepPrint() As Boolean
        RepPrint = False
        Dim CType1, Report, RepName, Filters, Title As String
        Dim Type1 As String
        Dim ReportProperty As New WovenServ.WovenService
        Dim Param As WovenServ.SqlParameter()
        Dim ds1 As New DataSet
        Dim xmlDocument As New Xml.XmlDocument

        ' The default component type is C, wrapped in quotes because it is placed straight into
        ' the query text below.
        CType1 = "'C'"
        Dim Service As New WovenServ.WovenService
        Dim ds As New DataSet
        Me.Cursor = Cursors.WaitCursor
        Try
            Report = Nothing
            RepName = Nothing
            Filters = Nothing
            Select Case Me.Tag
                Case "Sample", "Division"
                    Exit Function
                Case "Season"
                    Report = ReportProperty.RepSeasonMst.OuterXml
                    RepName = "Season"
                    Filters = "Season Master"
                Case "Yarn Type"
                    Report = ReportProperty.RepCommonMst("Y").OuterXml
                    RepName = "Yarn Type"
                    Filters = "Yarn Master"
                Case "Fabric Type"
                    Report = ReportProperty.RepCommonMst("F").OuterXml
                    RepName = "Fabric Type"
                    Filters = "Fabric  Master"
                Case "Weave Type"
                    Report = ReportProperty.RepCommonMst("W").OuterXml
                    RepName = "Weave Type"
                    Filters = "Weave  Master"
                Case "Trim Description"
                    If rad1.Checked Then
                        RepName = "Trims"
                        Filters = "Trim Details"
                        Report = ReportProperty.RepCommonMst("T").OuterXml
                    ElseIf rad2.Checked Then
                        RepName = "Packing"
                        Filters = "Packing Details"
                        Report = ReportProperty.RepCommonMst("P").OuterXml
                    ElseIf rad3.Checked Then
                        RepName = "Others"
                        Filters = "Others Details"
                        Report = ReportProperty.RepCommonMst("O").OuterXml
                    End If

                Case "Track Name"
                    Report = ReportProperty.FillDatasetFromQuery(" select trackname from tbltrackmst ", Param).OuterXml
                    RepName = "Track Name"
                    Filters = "Track Master"
                Case "Component"
                    If rad2.Checked Then
                        CType1 = "'M'"
                    Else
                        CType1 = "'C'"
                    End If
                    ' A loaded id narrows the report to that single component. For id 12, CType1
                    ' "'C'" becomes "'C' And ComponentId= 12", which is then placed after "where
                    ' Ctype= ".
                    If Val(txt.Tag) <> 0 Then CType1 = CType1 & " And ComponentId= " & Val(txt.Tag)
                    Report = ReportProperty.FillDatasetFromQuery("  Select Component from tblComponentMst where Ctype= " & CType1 & "  order by Component   ", Param).OuterXml
                    RepName = "Component "
                    Filters = " Component Details"
                Case "Count Construction"
                    Report = ReportProperty.RepCountMst.OuterXml
                    RepName = "Count Cons"
                    Filters = "Count Construction Details"
                Case "Content"
                    ' Content uses the same letters as its search: rad1 gives F, rad2 gives T and
                    ' rad3 gives Y.
                    If rad1.Checked Then Type1 = "F"
                    If rad2.Checked Then Type1 = "T"
                    If rad3.Checked Then Type1 = "Y"
                    Report = ReportProperty.RepContentMst(Trim(Type1)).OuterXml
                    RepName = "  Content "
                    Filters = "Content Details"
                    RepName = "Content"
                Case "Tax"
                    Report = ReportProperty.RepTaxMst.OuterXml
                    RepName = "Tax Details"
                    Filters = "Tax Master"
            End Select


            Title = ""
            ' The heading uses the Filters text. The table tag is left open here, and the header
            ' row, data rows and closing tag are appended below.
            Title = "<Html><Body><Center > <B><Font Face=Verdana size = 2>  " & Trim(Filters) & "</Font></Center></B> </H2><Center><TABLE border=1 cellspacing = 0 width=320> "

            xmlDocument.LoadXml(Report)

            ds1 = cnvtToDs(xmlDocument)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try

        Dim FilePath, Authority As String
        FilePath = CreateFileName("SeasonReport")

        ' The table that drives the HTML comes from GetDataSet on the report XML, not from ds1.
        ds = GetDataSet(Report, FilePath)
        Me.Cursor = Cursors.Default
        ' Len(Dir(...)) is non-zero only when the file exists, so the previous report is deleted
        ' before a new one is created in its place.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If
        Dim objWriter As System.IO.FileStream = Nothing
        Dim objFile As System.IO.StreamWriter = Nothing
        Try
            objWriter = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            objFile = New System.IO.StreamWriter(objWriter)

            ' With no table in the result, only the heading and the closing body tags are written,
            ' and the function keeps its value of False.
            If ds.Tables.Count <> 0 Then
                Dim LoopVar As Long
                Dim Dr As DataRow
                Dr = ds.Tables(0).Rows(0)

                Title = Title & " <TR><TD Width = 30 > <Font Face=Verdana size=1> S.No   &nbsp; </FONT> </TD> "
                If Me.Tag = "Tax" Then
                    Title = Title & "<TD Width = 275 align  = center> <Font Face=Verdana size=1 Color=Black align = Center>TaxName &nbsp; </FONT> </TD> "
                    Title = Title & "<TD Width = 275 align  = center> <Font Face=Verdana size=1 Color=Black align = Center>Tax Per(%) &nbsp; </FONT> </TD> "
                    Title = Title & "<TD Width = 275 align  = center> <Font Face=Verdana size=1 Color=Black align = Center>Sur Per(%) &nbsp; </FONT> </TD> </TR>"
                Else
                    Title = Title & "<TD Width = 275 align  = center> <Font Face=Verdana size=1 Color=Black align = Center>" & Trim(RepName) & " &nbsp; </FONT> </TD> </TR>"
                End If


                ' Each row gets a serial number of LoopVar + 1, so the first row shows 1. The
                ' serial is followed by the column that matches Me.Tag, such as Season, cntcns,
                ' content or ItemType.
                For LoopVar = 0 To ds.Tables(0).Rows.Count - 1
                    Dim dr3 As DataRow
                    dr3 = ds.Tables(0).Rows(LoopVar)

                    Title = Title & " <TR><TD Width = 30 align = center><Font Face=Verdana size=1 Color=Black align = Center>" & Val(LoopVar) + 1 & "&nbsp;</FONT> </TD>"
                    If Me.Tag = "Season" Then
                        Title = Title & " <TD  Width = 275><Font Face=Verdana size=1 Color=Black>" & Trim(dr3.Item("Season")) & "&nbsp;</FONT> </TD></TR>"
                    ElseIf Me.Tag = "Component" Then
                        Title = Title & " <TD  Width = 275><Font Face=Verdana size=1 Color=Black>" & Trim(dr3.Item("Component")) & "&nbsp;</FONT> </TD></TR>"
                    ElseIf Me.Tag = "Count Construction" Then
                        Title = Title & "<TD width  = 275><Font Face=Verdana Size  = 1 Color = Black>" & Trim(dr3.Item("cntcns")) & "&nbsp;</Font></TD></TR>"
                    ElseIf Me.Tag = "Content" Then
                        Title = Title & "<TD width  = 275><Font Face=Verdana Size  = 1 Color = Black>" & Trim(dr3.Item("content")) & "&nbsp;</Font></TD></TR>"
                    ElseIf Me.Tag = "Tax" Then
                        Title = Title & "<TD width  = 275><Font Face=Verdana Size  = 1 Color = Black>" & Trim(dr3.Item("TaxName")) & "&nbsp;</Font></TD>"
                        Title = Title & "<TD width  = 275><Font Face=Verdana Size  = 1 Color = Black>" & Trim(dr3.Item("TaxPer")) & "&nbsp;</Font></TD>"
                        Title = Title & "<TD width  = 275><Font Face=Verdana Size  = 1 Color = Black>" & Trim(dr3.Item("SurPer")) & "&nbsp;</Font></TD></TR>"
                    ElseIf Me.Tag = "Trim Description" Then
                        Title = Title & " <TD  Width = 275><Font Face=Verdana size=1 Color=Black>" & Trim(dr3.Item("ItemType")) & "&nbsp;</FONT> </TD></TR>"
                    ElseIf Me.Tag = "Weave Type" Or Me.Tag = "Yarn Type" Then
                        Title = Title & " <TD  Width = 275><Font Face=Verdana size=1 Color=Black>" & Trim(dr3.Item("ItemType")) & "&nbsp;</FONT> </TD></TR>"
                    ElseIf Me.Tag = "Fabric Type" Then
                        Title = Title & " <TD  Width = 275><Font Face=Verdana size=1 Color=Black>" & Trim(dr3.Item("ItemType")) & "&nbsp;</FONT> </TD></TR>"
                    ElseIf Me.Tag = "Track Name" Then
                        Title = Title & " <TD  Width = 275><Font Face=Verdana size=1 Color=Black>" & Trim(dr3.Item("TrackName")) & "&nbsp;</FONT> </TD></TR>"
                    End If
                    dr3 = Nothing
                Next

                Title = Title & " </Table><P></P> <Center>"
                Dr = Nothing
                RepPrint = True
            End If
            ' The closing body and html tags are appended in both the table and the no-table case,
            ' before the whole string is written in one call.
            Title = Title & "  </Body></Html>"
            objFile.Write(Title)
            objFile.Close()
            objWriter.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        Finally
            ' The Finally block closes the writers even when writing fails. On success they were
            ' already closed above, and closing a closed stream a second time has no effect.
            If Not objFile Is Nothing Then objFile.Close()
            If Not objWriter Is Nothing Then objWriter.Close()
        End Try
    End Function

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Returns the Check4Del result for the view that matches Me.Tag. Masters with no case or an
    ''' empty case, such as Division, Stylish, Yarn Type and Tax, return the Boolean default False,
    ''' so Retrieve leaves Delete visible for them. Weave Type is handled by the combined
    ''' Fabric/Weave case.
    ''' </summary>
    Private Function ChkDel() As Boolean
        Dim ds As New DataSet
        Dim method, Result As String
        Dim Service As New WovenServ.WovenService
        Select Case Me.Tag
            Case "Season"
                ChkDel = Check4Del("MstvSeason", Val(txt.Tag)) 'Check 4 Delete 
            Case "Sample"
                ChkDel = Check4Del("MstVSample", Val(txt.Tag)) 'Check 4 Delete 
            Case "Yarn Type"
            Case "Fabric Type", "Weave Type"
                ChkDel = Check4Del("MstvWeaven", Val(txt.Tag)) 'Check 4 Delete 
            Case "Weave Type"
            Case "Trim Description"
                ChkDel = Check4Del("MstvSeason", Val(txt.Tag)) 'Check 4 Delete     
            Case "Track Name"
                ChkDel = Check4Del("mstvTrack", Val(txt.Tag)) 'Check 4 Delete 
            Case "Component"
                ChkDel = Check4Del("MStvComponent", Val(txt.Tag)) 'Check 4 Delete 
            Case "Count Construction"
                ChkDel = Check4Del("MstVCount", Val(txt.Tag)) 'Check 4 Delete 
            Case "Content"
                ChkDel = Check4Del("MstvContent", Val(txt.Tag)) 'Check 4 Delete 
            Case "Weave Type Master"
        End Select
    End Function

    ''' <summary>
    ''' Fills the supplier grid with every TblGenMst account whose accType is T, P or O, one row per
    ''' account in AccId order. Grid rows are 1-based, so data row 0 goes to grid row 1.
    ''' RetrieveSuppGrid relies on this AccId order when it matches ticks.
    ''' </summary>
    Private Sub LoadSuppGrid()
        Dim ds As New DataSet
        Dim method, Result As String
        Dim Service As New WovenServ.WovenService
        method = "Select AccId,AccName,City,type from TblGenMst where accType IN ('T','P','O') Order By AccId"
        Result = Service.ExecuteQuery(method).OuterXml
        ds = GetDataSet(Result, "")
        ' Setting MaxRows to 0 first empties the grid, so a result with no table leaves it empty
        ' rather than showing stale rows.
        grdSupp.MaxRows = 0
        If ds.Tables.Count > 0 Then
            grdSupp.MaxRows = Val(ds.Tables(0).Rows.Count)
            Dim LoopVar As Integer
            For LoopVar = 0 To ds.Tables(0).Rows.Count - 1
                With grdSupp
                    .Row = LoopVar + 1
                    .Col = COLSUPP
                    .Text = Trim(ds.Tables(0).Rows(LoopVar).Item("AccName"))
                    ' The AccId is stored as the cell tag of the supplier-name column;
                    ' SaveSupplier and RetrieveSuppGrid both read it from COLSUPP.
                    .CellTag = Val(ds.Tables(0).Rows(LoopVar).Item("AccId"))
                    .Col = COLCITY
                    .Text = Trim(ds.Tables(0).Rows(LoopVar).Item("City"))
                    .Col = COLTYPE
                    ' "Local" selects combo entry 0, and any other type value selects entry 1.
                    .TypeComboBoxCurSel = IIf(Trim(ds.Tables(0).Rows(LoopVar).Item("type")) = "Local", 0, 1)
                End With
            Next
        End If
    End Sub

    Private Sub SaveSupplier(ByVal TypeId As Integer)
        Dim ObjService As New WovenServ.WovenService
        Dim TypeParam As New WovenServ.SqlParameter
        Dim SuppParam As New WovenServ.SqlParameter
        With TypeParam
            .ParameterName = "@TypeId"
            .DbType = WovenServ.DbType.Int64
        End With
        With SuppParam
            .ParameterName = "@SuppId"
            .DbType = WovenServ.DbType.Int64
        End With
        Dim ReturnValue As String
        Dim LoopVar As Integer
        For LoopVar = 1 To grdSupp.MaxRows
            grdSupp.Row = LoopVar
            grdSupp.Col = COLSEL
            If Val(grdSupp.Text) = 1 Then
                With TypeParam
                    .Value = TypeId
                End With
                With grdSupp
                    .Row = LoopVar
                    ' The column is moved to COLSUPP because the AccId lives in that column's cell
                    ' tag, not in the tick column.
                    .Col = COLSUPP
                End With
                With SuppParam
                    .Value = Val(grdSupp.CellTag)
                End With
                Dim SaveParam As WovenServ.SqlParameter()
                SaveParam = New WovenServ.SqlParameter() {TypeParam, SuppParam}
                Try
                    ReturnValue = ObjService.ExecuteProcedure("HSaveSupplier", SaveParam)
                Catch ex As Exception
                    ReturnValue = ex.Message
                    MsgBox(ReturnValue, MsgBoxStyle.Critical, Me.Text)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Ticks the grid rows whose AccId appears in TblSupType for the current txt.Tag. It walks grid
    ''' rows and result rows together, both sorted by id, and moves a pointer into the results on
    ''' each match. For example, with grid ids 3, 5, 8, 9 and SuppIds 5, 9, grid row 2 matches the
    ''' first result and grid row 4 matches the second. The pointer then equals the row count of 2,
    ''' and the method exits.
    ''' </summary>
    Private Sub RetrieveSuppGrid()
        Dim ds As New DataSet
        Dim method, Result As String
        Dim TypeId As Integer
        Dim Service As New WovenServ.WovenService
        method = "Select * from TblSupType where TypeId=" & Val(txt.Tag) & " Order By SuppId"
        Result = Service.ExecuteQuery(method).OuterXml
        ds = GetDataSet(Result, "")
        If ds.Tables.Count <> 0 Then
            Dim LoopVar, LoopVar1 As Integer
            For LoopVar = 1 To grdSupp.MaxRows
                With grdSupp
                    .Row = LoopVar
                    .Col = COLSUPP
                    TypeId = Val(.CellTag)
                    If Val(ds.Tables(0).Rows(LoopVar1).Item("SuppId")) = TypeId Then
                        .Row = LoopVar
                        .Col = COLSEL
                        .Text = 1
                        LoopVar1 = LoopVar1 + 1
                        If LoopVar1 = Val(ds.Tables(0).Rows.Count) Then Exit Sub
                    End If
                End With
            Next
        End If
    End Sub

    ''' <summary>
    ''' Unticks every grid row. It is used before a retrieve re-applies ticks, and after Save or
    ''' Mode so the next entry starts with none selected.
    ''' </summary>
    Private Sub ClearSelect()
        Dim LoopVar As Integer
        For LoopVar = 1 To grdSupp.MaxRows
            With grdSupp
                .Row = LoopVar
                .Col = COLSEL
                .Text = 0
            End With
        Next
    End Sub


    Private Sub frmCommonMst_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.BackColorChanged

    End Sub

    Private Sub txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt.TextChanged

    End Sub


    ''' <summary>
    ''' Fills the shared History_ globals for the current master, using a fixed form id per master
    ''' and a comment made of a label plus the trimmed text. It then adds OpType and the
    ''' track-changes note and calls SaveHistory. It reads the form's current values, so callers run
    ''' it before Clear.
    ''' </summary>
    Private Sub HistorySave()

        Select Case Me.Tag
            Case "Division"
                History_Form_Id = 10
                History_Transaction_Comments = "Division : " & Trim(txt.Text)
            Case "Season"
                History_Form_Id = 17
                History_Transaction_Comments = "Season : " & Trim(txt.Text)
            Case "Stylish"
                History_Form_Id = 16
                History_Transaction_Comments = "Stylish : " & Trim(txt.Text)
            Case "Fabric Type"
                History_Form_Id = 22
                History_Transaction_Comments = "Fabric Type : " & Trim(txt.Text)
            Case "Track Name"
                History_Form_Id = 18
                ' Track Name is logged with the label "Task" rather than its on-screen caption.
                History_Transaction_Comments = "Task : " & Trim(txt.Text)
            Case "Content"
                History_Form_Id = 20
                History_Transaction_Comments = "Composition : " & Trim(txt.Text)
            Case "Sample"
                History_Form_Id = 28
                History_Transaction_Comments = "Sample Type : " & Trim(txt.Text)
            Case "Component"
                History_Form_Id = 54
                History_Transaction_Comments = "Component : " & Trim(txt.Text)
            Case "Count Construction"
                History_Form_Id = 55
                History_Transaction_Comments = "Count : " & Trim(txt.Text)
            Case "Yarn Type"
                History_Form_Id = 56
                History_Transaction_Comments = "Yarn Type : " & Trim(txt.Text)
            Case "Weave Type"
                History_Form_Id = 57
                History_Transaction_Comments = "Weave Type : " & Trim(txt.Text)
            Case "Trim Description"
                History_Form_Id = 58
                History_Transaction_Comments = "Trim Description : " & Trim(txt.Text)
            Case "Tax"
                History_Form_Id = 59
                History_Transaction_Comments = "Tax : " & Trim(txt.Text)
        End Select



        History_Transaction_Type = OpType
        ' The note entered through LabelTrackChanges is trimmed and cut to its first 200
        ' characters; a shorter note is kept whole.
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)

        SaveHistory()
    End Sub

    ''' <summary>
    ''' Keeps the note in the label's Tag until HistorySave reads it, and Clear empties it.
    ''' Cancelling the InputBox returns an empty string, which replaces any earlier note.
    ''' </summary>
    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub
End Class
