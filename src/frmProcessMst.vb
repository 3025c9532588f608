' Maintains one process master record on a form: the fields are checked, packed into a one-row
' tblProcessMst table and sent as XML to WovenServ.WovenService to add, edit or delete, with the
' requested action carried in the row's OpType column. SaveRestore also sends a snapshot of the
' current fields and OpType to the same service under a key made of machine name plus form
' caption. It runs on every text-box key release, on mode changes and on close. On load, RestoreMe
' reads that snapshot back, so an unfinished entry and its mode reappear. Toolbar clicks, function
' keys and CallTblr all go through tbrGeneral_ButtonClick, and Retrive fills the fields from a
' search helper.
Option Explicit On 

Imports System.Xml
Imports System.Security.Permissions
Imports System.Data.SqlClient
Imports System.EventArgs

Public Class frmProcessMst
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds "New", "Edit", "Delete" or "". It is written into every row that SaveEditDelete and
    ''' SaveRestore build, and it is restored from the snapshot by the Load handler.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' ProcessDs, ProcessDt and ProcessDr are shared by SaveEditDelete and SaveRestore. Each call
    ''' rebuilds all three from scratch, so they only ever hold the row built last.
    ''' </summary>
    Dim ProcessDs As DataSet
    Dim ProcessDt As DataTable
    Dim ProcessDr As DataRow
#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Dispatches on the button's Tag string. Every path that leaves through Exit Sub (a prompt
    ''' answered No, a failed save, an empty search) skips the GenrForTblr call at the end.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' OpType is set before SaveRestore runs, so the snapshot records "New". Knitted is
                ' checked before the snapshot is taken, so its GarmentType is "K".
                OpType = "New"
                EnaCntrls(True)
                ClearMe()
                OptKnitted.Checked = True
                Call SaveRestore()
            Case "Edit"
                ' Only enables the controls and does not clear them, so a record loaded by Retrive
                ' stays in place. The snapshot is next written on a key release, Mode, Exit or
                ' close.
                OpType = "Edit"
                EnaCntrls(True)

            Case "Delete"
                ' OpType is set before the prompt, so it stays "Delete" even when the user answers
                ' No.
                OpType = "Delete"

                If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    ' Delete goes through the same validation and service call as Save, so every
                    ' required field must hold text. The row sent to the service carries OpType
                    ' "Delete".
                    If SaveEditDelete() = False Then Exit Sub
                    ClearMe()
                    EnaCntrls(False)

                End If

            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else

                    ' OpType is cleared before SaveRestore, so the snapshot records "". On the
                    ' next load RestoreMe refills the fields from it, and the Load handler takes
                    ' the CallTblr branch.
                    EnaCntrls(False)
                    ClearMe()
                    OpType = ""
                    SaveRestore()
                End If

            Case "Save"
                ' On success, SaveEditDelete has already replaced the snapshot with an empty
                ' dataset. On failure the fields stay as entered, for correction.
                If SaveEditDelete() = False Then Exit Sub
                ClearMe()
                EnaCntrls(False)

            Case "Help"
                ' Retrive returns False when the search helper reports no result, so GenrForTblr
                ' is skipped.
                If Retrive() = False Then Exit Sub
            Case "Exit"
                ' ClearMe runs before SaveRestore, so the snapshot holds empty fields and OpType
                ' "". The option buttons are not reset by ClearMe, so their state still goes into
                ' the snapshot.
                ClearMe()
                OpType = ""
                SaveRestore()

        End Select
        ' Receives the same event arguments and the form, after the case above has finished
        ' without exiting.
        GenrForTblr(e, tbrGeneral, Me) 'Call to Generic Toolbar 


    End Sub

    ''' <summary>
    ''' RestoreMe fills the fields from the snapshot and returns its OpType. Any value other than
    ''' "New" or "Edit" simulates a click on the first toolbar button through CallTblr. This
    ''' includes "" when no snapshot tables exist, and "Delete".
    ''' </summary>
    Private Sub frmProcessMst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OpType = RestoreMe()
        If OpType = "New" Then
            Call ToolbarWhenAdd(tbrGeneral) 'Toolbar to Add Mode
        ElseIf OpType = "Edit" Then
            Call ToolbarWhenEditOrDelete(tbrGeneral)
        Else
            CallTblr(sender, 0)
        End If

    End Sub
    ''' <summary>
    ''' Builds click arguments for the button at BtnIndx and calls the click handler directly, so
    ''' the same dispatch and GenrForTblr step apply as for a real click. BtnIndx must be a valid
    ''' index into tbrGeneral.Buttons.
    ''' </summary>
    Sub CallTblr(ByVal Sndr As Object, ByVal BtnIndx As Integer)
        Dim TbClick As ToolBarButtonClickEventArgs
        TbClick = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(BtnIndx))
        Call tbrGeneral_ButtonClick(Sndr, TbClick)
    End Sub

    ''' <summary>
    ''' txtProcess is not toggled here. Its text is the search key that Retrive passes to
    ''' ProcessMstHelp.
    ''' </summary>
    Sub EnaCntrls(ByVal YesNo As Boolean)
        txtShCode.Enabled = YesNo
        CmbType.Enabled = YesNo
        CmbJobWork.Enabled = YesNo

        txtPoAllow.Enabled = YesNo
        txtRecAllow.Enabled = YesNo
        txtIssueAllow.Enabled = YesNo

        txtSpecName.Enabled = YesNo
        txtPoName.Enabled = YesNo
        txtQcName.Enabled = YesNo
        txtRecName.Enabled = YesNo
        txtRetName.Enabled = YesNo
        txtIssueName.Enabled = YesNo

        CmbPoApp.Enabled = YesNo
        OptKnitted.Enabled = YesNo
        OptWoven.Enabled = YesNo
    End Sub
    ''' <summary>
    ''' Clearing Tag makes Val(txtProcess.Tag) give 0 as ProcessId on the next save. Index 0 on the
    ''' combos maps to "F", "Y" and "Y" in SaveEditDelete and SaveRestore. Each combo must hold at
    ''' least one item, or setting SelectedIndex to 0 throws. The option buttons are left as they
    ''' are.
    ''' </summary>
    Sub ClearMe()
        txtProcess.Tag = ""
        txtProcess.Clear()
        txtShCode.Clear()
        CmbType.SelectedIndex = 0
        CmbJobWork.SelectedIndex = 0

        txtPoAllow.Clear()
        txtRecAllow.Clear()
        txtIssueAllow.Clear()

        txtSpecName.Clear()
        txtPoName.Clear()
        txtQcName.Clear()
        txtRecName.Clear()
        txtRetName.Clear()
        txtIssueName.Clear()

        CmbPoApp.SelectedIndex = 0
    End Sub

#End Region

    ''' <summary>
    ''' Checks the text boxes in a fixed order and stops at the first blank one, showing a message
    ''' and focusing it. Exit Function leaves the return value at its default False. The combos and
    ''' option buttons are not checked. The three allowances are only checked for non-blank text,
    ''' since Val later turns any non-numeric text into 0.
    ''' </summary>
    Function ChkOnSave() As Boolean

        If Trim(txtProcess.Text) = "" Then
            MsgBox("Please Enter Process..", MsgBoxStyle.Critical, Me.Text)
            txtProcess.Focus()
            Exit Function
        ElseIf Trim(txtShCode.Text) = "" Then
            MsgBox("Please Enter Short Code..", MsgBoxStyle.Critical, Me.Text)
            txtShCode.Focus()
            Exit Function
        ElseIf Trim(txtPoAllow.Text) = "" Then
            MsgBox("Please Enter Po Allowance..", MsgBoxStyle.Critical, Me.Text)
            txtPoAllow.Focus()
            Exit Function
        ElseIf Trim(txtRecAllow.Text) = "" Then
            MsgBox("Please Enter Rec Allowance..", MsgBoxStyle.Critical, Me.Text)
            txtRecAllow.Focus()
            Exit Function
        ElseIf Trim(txtIssueAllow.Text) = "" Then
            MsgBox("Please Enter Issue Allowance Code..", MsgBoxStyle.Critical, Me.Text)
            txtIssueAllow.Focus()
            Exit Function
        ElseIf Trim(txtSpecName.Text) = "" Then
            MsgBox("Please Enter Specification Name..", MsgBoxStyle.Critical, Me.Text)
            txtSpecName.Focus()
            Exit Function
        ElseIf Trim(txtPoName.Text) = "" Then
            MsgBox("Please Enter Po Name..", MsgBoxStyle.Critical, Me.Text)
            txtPoName.Focus()
            Exit Function
        ElseIf Trim(txtQcName.Text) = "" Then
            MsgBox("Please Enter Qc Name..", MsgBoxStyle.Critical, Me.Text)
            txtQcName.Focus()
            Exit Function
        ElseIf Trim(txtRecName.Text) = "" Then
            MsgBox("Please Enter Rec Name..", MsgBoxStyle.Critical, Me.Text)
            txtRecName.Focus()
            Exit Function
        ElseIf Trim(txtRetName.Text) = "" Then
            MsgBox("Please Enter Ret Name..", MsgBoxStyle.Critical, Me.Text)
            txtRetName.Focus()
            Exit Function
        ElseIf Trim(txtIssueName.Text) = "" Then
            MsgBox("Please Enter Issue Name..", MsgBoxStyle.Critical, Me.Text)
            txtIssueName.Focus()
            Exit Function
        End If

        ' Reached only when every listed text box holds non-space text.
        ChkOnSave = True
    End Function
    ''' <summary>
    ''' Returns True only when ProcessMstSave returns an empty string. A failed validation, a caught
    ''' exception or a non-empty error string all leave the default False, which makes the toolbar
    ''' handler exit before clearing the form.
    ''' </summary>
    Function SaveEditDelete() As Boolean
        'Update Row
        If ChkOnSave() Then
            Dim ErrStr As String
            Dim Ws As WovenServ.WovenService
            Dim BlankDs As DataSet
            Dim blankxmldoc As XmlDocument
            Dim Dtl As String
            ' Fresh objects, so rows from earlier snapshots never reach the service.
            ProcessDs = New DataSet("Process")
            ProcessDt = New DataTable("tblProcessMst")

            ' If neither option is checked, Dtl stays Nothing, and Trim turns that into "" for
            ' GarmentType.
            If OptKnitted.Checked = True Then
                Dtl = "K"
            ElseIf OptWoven.Checked = True Then
                Dtl = "W"
            End If

            ' The wait cursor is reset both in the Catch block and after the Try block, so each
            ' exit below it restores the default cursor.
            Cursor = Cursors.WaitCursor
            With ProcessDt
                ' The column names and order match SaveRestore. RestoreMe reads by name, and
                ' DataTable column lookup falls back to a case-insensitive match, so "Optype"
                ' below reaches the OpType column.
                .Columns.Add("ProcessId", Type.GetType("System.Int32"))
                .Columns.Add("Process", Type.GetType("System.String"))
                .Columns.Add("ShCode", Type.GetType("System.String"))
                .Columns.Add("Type", Type.GetType("System.Char"))
                .Columns.Add("JobWork", Type.GetType("System.Char"))
                .Columns.Add("POAllow", Type.GetType("System.Decimal"))
                .Columns.Add("RecAllow", Type.GetType("System.Decimal"))
                .Columns.Add("IssueAllow", Type.GetType("System.Decimal"))
                .Columns.Add("SpecName", Type.GetType("System.String"))
                .Columns.Add("PoName", Type.GetType("System.String"))
                .Columns.Add("RecName", Type.GetType("System.String"))
                .Columns.Add("RetName", Type.GetType("System.String"))
                .Columns.Add("QcName", Type.GetType("System.String"))
                .Columns.Add("IssName", Type.GetType("System.String"))
                .Columns.Add("PoApp", Type.GetType("System.Char"))
                .Columns.Add("GarmentType", Type.GetType("System.String"))
                .Columns.Add("OpType", Type.GetType("System.String"))

            End With
            'Make DataRows
            ProcessDr = ProcessDt.NewRow()

            ' Tag holds the ProcessId set by Retrive or RestoreMe, or "" after ClearMe. For
            ' example, Tag 15 sends 15, and "" sends 0.
            ProcessDr("ProcessId") = Val(txtProcess.Tag)
            ProcessDr("Process") = Trim(txtProcess.Text)
            ProcessDr("ShCode") = Trim(txtShCode.Text)

            ' Index 0 gives "F" and index 1 gives "T". Any other index, including 2, gives "Y".
            ' RestoreMe reverses this mapping, but Retrive reads the words "fabric" and "trim"
            ' instead.
            If CmbType.SelectedIndex = 0 Then
                ProcessDr("Type") = "F"
            ElseIf CmbType.SelectedIndex = 1 Then
                ProcessDr("Type") = "T"
            Else
                ProcessDr("Type") = "Y"
            End If

            If CmbJobWork.SelectedIndex = 0 Then
                ProcessDr("JobWork") = "Y"
            Else
                ProcessDr("JobWork") = "N"
            End If

            ' Val reads the leading numeric part of the text: "12.5" gives 12.5, "7x" gives 7, and
            ' "" or "abc" gives 0.
            ProcessDr("POAllow") = Val(txtPoAllow.Text)
            ProcessDr("RecAllow") = Val(txtRecAllow.Text)
            ProcessDr("IssueAllow") = Val(txtIssueAllow.Text)
            ProcessDr("SpecName") = Trim(txtSpecName.Text)
            ProcessDr("PoName") = Trim(txtPoName.Text)
            ProcessDr("RecName") = Trim(txtRecName.Text)
            ProcessDr("RetName") = Trim(txtRetName.Text)
            ProcessDr("QcName") = Trim(txtQcName.Text)
            ProcessDr("IssName") = Trim(txtIssueName.Text)


            ProcessDr("GarmentType") = Trim(Dtl)

            If CmbPoApp.SelectedIndex = 0 Then
                ProcessDr("PoApp") = "Y"
            Else
                ProcessDr("PoApp") = "N"
            End If


            ' Tells the service which action to take for this row.
            ProcessDr("Optype") = OpType

            'Add DataRow to DataTable
            ProcessDt.Rows.Add(ProcessDr)
            'Add DataTable to DataSet
            ProcessDs.Tables.Add(ProcessDt)

            'Save it to the database 
            Ws = New WovenServ.WovenService()
            ' Only the service call and the snapshot clearing are guarded. Building the table
            ' above runs outside the Try block.
            Try
                'Make a Function Call and Pass the dataset
                ErrStr = Ws.ProcessMstSave(GetXMLDoc(ProcessDs))
                ' An empty dataset overwrites the restore snapshot, so RestoreMe finds no tables
                ' and returns "". This runs only when the call returns an empty ErrStr.
                If ErrStr = "" Then
                    BlankDs = New DataSet("Blank")
                    'Clear the Restore
                    blankxmldoc = New XmlDocument()
                    blankxmldoc.LoadXml(BlankDs.GetXml)
                    ' Uses the same key as SaveRestore and RestoreMe. For example, machine "WS7"
                    ' and caption "Process" give "WS7Process".
                    Ws.SaveRestore(blankxmldoc, Environment.MachineName & Me.Text)
                End If
            Catch ex As Exception
                ' On an exception ErrStr is never examined, and the function returns False.
                Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End Try
            Cursor = Cursors.Default
            ' Any OpType other than "New" or "Edit" is reported as a deletion.
            If ErrStr = "" Then

                If Trim(OpType) = "New" Then
                    MsgBox("Record Saved...", MsgBoxStyle.Information + MsgBoxStyle.OKOnly + MsgBoxStyle.ApplicationModal, Me.Text)
                ElseIf Trim(OpType) = "Edit" Then
                    MsgBox("Record Modified...", MsgBoxStyle.Information + MsgBoxStyle.OKOnly + MsgBoxStyle.ApplicationModal, Me.Text)
                Else
                    MsgBox("Record Deleted...", MsgBoxStyle.Information + MsgBoxStyle.OKOnly + MsgBoxStyle.ApplicationModal, Me.Text)
                End If

            Else
                ' Shows the service's text as it is and returns False, so the form keeps the
                ' entered data.
                MsgBox(ErrStr, MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
            SaveEditDelete = True

        Else
            SaveEditDelete = False
        End If
    End Function

    ''' <summary>
    ''' Searches with the trimmed txtProcess text. When Ret is true, it copies every field into the
    ''' controls and returns True. Otherwise it changes nothing and returns the default False.
    ''' </summary>
    Function Retrive() As Boolean
        Dim MstHelp As New clsGblSearch
        Dim oProcessMstType As clsGblSearch.ProcessMstType
        oProcessMstType = New clsGblSearch.ProcessMstType
        'Provide Search Event 
        oProcessMstType = MstHelp.ProcessMstHelp(Trim(txtProcess.Text))
        If oProcessMstType.Ret Then
            txtProcess.Text = oProcessMstType.Process
            ' Kept in Tag so that a later save sends it through Val as ProcessId.
            txtProcess.Tag = oProcessMstType.ProcessId
            txtShCode.Text = oProcessMstType.ShCode
            ' The comparisons are case-sensitive under the default binary compare, so only exactly
            ' "fabric" gives index 0 and only exactly "trim" gives index 1. Anything else gives 2.
            ' JobWork and PoApp likewise need exactly "yes".
            If oProcessMstType.Type = "fabric" Then
                CmbType.SelectedIndex = 0
            ElseIf oProcessMstType.Type = "trim" Then
                CmbType.SelectedIndex = 1
            Else
                CmbType.SelectedIndex = 2
            End If

            If oProcessMstType.JobWork = "yes" Then
                CmbJobWork.SelectedIndex = 0
            Else
                CmbJobWork.SelectedIndex = 1
            End If

            txtPoAllow.Text = oProcessMstType.POAllow
            txtRecAllow.Text = oProcessMstType.RecAllow
            txtIssueAllow.Text = oProcessMstType.IssueAllow

            txtSpecName.Text = oProcessMstType.SpecName
            txtRecName.Text = oProcessMstType.RecName
            txtPoName.Text = oProcessMstType.POName
            txtRetName.Text = oProcessMstType.RetName
            txtQcName.Text = oProcessMstType.QcName
            txtIssueName.Text = oProcessMstType.IssName


            If oProcessMstType.PoApp = "yes" Then
                CmbPoApp.SelectedIndex = 0
            Else
                CmbPoApp.SelectedIndex = 1
            End If

            ' A GarmentType other than "K" or "W" leaves both option buttons as they were.
            If oProcessMstType.GarmentType = "K" Then
                OptKnitted.Checked = True
            ElseIf oProcessMstType.GarmentType = "W" Then
                OptWoven.Checked = True
            End If
            Retrive = True
        End If
    End Function

    ''' <summary>
    ''' The result of CheckNumber becomes Handled, and True drops the typed key. A new clsGblSearch
    ''' is created on each key press. The two allowance boxes below use the same call.
    ''' </summary>
    Private Sub txtPoAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPoAllow.KeyPress
        Dim ObjSearch As New clsGblSearch
        e.Handled = ObjSearch.CheckNumber(txtPoAllow.Text, 2, e)
    End Sub

    Private Sub txtRecAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRecAllow.KeyPress
        Dim ObjSearch As New clsGblSearch
        e.Handled = ObjSearch.CheckNumber(txtRecAllow.Text, 2, e)
    End Sub

    Private Sub txtIssueAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIssueAllow.KeyPress
        Dim ObjSearch As New clsGblSearch
        e.Handled = ObjSearch.CheckNumber(txtIssueAllow.Text, 2, e)
    End Sub

    ''' <summary>
    ''' Enter moves focus along a fixed chain: txtProcess, CmbType, txtShCode, CmbJobWork, the three
    ''' allowances, txtSpecName, txtRecName, txtPoName, txtRetName, txtQcName, txtIssueName, and
    ''' finally CmbPoApp.
    ''' </summary>
    Private Sub txtProcess_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProcess.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmbType.Focus()
        End If
    End Sub

    Private Sub CmbType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtShCode.Focus()
        End If
    End Sub

    Private Sub txtShCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtShCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmbJobWork.Focus()
        End If
    End Sub

    Private Sub CmbJobWork_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbJobWork.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPoAllow.Focus()
        End If
    End Sub

    Private Sub txtPoAllow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoAllow.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRecAllow.Focus()
        End If
    End Sub

    Private Sub txtRecAllow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRecAllow.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtIssueAllow.Focus()
        End If
    End Sub

    Private Sub txtIssueAllow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIssueAllow.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSpecName.Focus()
        End If
    End Sub

    Private Sub txtSpecName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSpecName.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRecName.Focus()
        End If
    End Sub

    Private Sub txtRecName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRecName.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPoName.Focus()
        End If
    End Sub

    Private Sub txtPoName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoName.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRetName.Focus()
        End If
    End Sub

    Private Sub txtRetName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRetName.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQcName.Focus()
        End If
    End Sub

    Private Sub txtQcName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQcName.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtIssueName.Focus()
        End If
    End Sub

    Private Sub txtIssueName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIssueName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The chain ends here, because CmbPoApp has no Enter handler in this class.
            CmbPoApp.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Builds the same one-row table as SaveEditDelete without validation and sends its XML to the
    ''' service under machine name plus caption. Any exception from the service is not caught here
    ''' and goes to the calling event handler.
    ''' </summary>
    Public Sub SaveRestore()
        ProcessDs = New DataSet("Process")
        ProcessDt = New DataTable("tblProcessMst")
        With ProcessDt
            .Columns.Add("ProcessId", Type.GetType("System.Int32"))
            .Columns.Add("Process", Type.GetType("System.String"))
            .Columns.Add("ShCode", Type.GetType("System.String"))
            .Columns.Add("Type", Type.GetType("System.Char"))
            .Columns.Add("JobWork", Type.GetType("System.Char"))
            .Columns.Add("POAllow", Type.GetType("System.Decimal"))
            .Columns.Add("RecAllow", Type.GetType("System.Decimal"))
            .Columns.Add("IssueAllow", Type.GetType("System.Decimal"))
            .Columns.Add("SpecName", Type.GetType("System.String"))
            .Columns.Add("PoName", Type.GetType("System.String"))
            .Columns.Add("RecName", Type.GetType("System.String"))
            .Columns.Add("RetName", Type.GetType("System.String"))
            .Columns.Add("QcName", Type.GetType("System.String"))
            .Columns.Add("IssName", Type.GetType("System.String"))
            .Columns.Add("PoApp", Type.GetType("System.Char"))
            .Columns.Add("GarmentType", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))

        End With

        'Make DataRows
        ProcessDr = ProcessDt.NewRow()

        ProcessDr("ProcessId") = Val(txtProcess.Tag)
        ProcessDr("Process") = Trim(txtProcess.Text)
        ProcessDr("ShCode") = Trim(txtShCode.Text)
        If CmbType.SelectedIndex = 0 Then
            ProcessDr("Type") = "F"
        ElseIf CmbType.SelectedIndex = 1 Then
            ProcessDr("Type") = "T"
        Else
            ProcessDr("Type") = "Y"
        End If
        If CmbJobWork.SelectedIndex = 0 Then
            ProcessDr("JobWork") = "Y"
        Else
            ProcessDr("JobWork") = "N"
        End If
        ProcessDr("POAllow") = Val(txtPoAllow.Text)
        ProcessDr("RecAllow") = Val(txtRecAllow.Text)
        ProcessDr("IssueAllow") = Val(txtIssueAllow.Text)
        ProcessDr("SpecName") = Trim(txtSpecName.Text)
        ProcessDr("PoName") = Trim(txtPoName.Text)
        ProcessDr("RecName") = Trim(txtRecName.Text)
        ProcessDr("RetName") = Trim(txtRetName.Text)
        ProcessDr("QcName") = Trim(txtQcName.Text)
        ProcessDr("IssName") = Trim(txtIssueName.Text)
        If CmbPoApp.SelectedIndex = 0 Then
            ProcessDr("PoApp") = "Y"
        Else
            ProcessDr("PoApp") = "N"
        End If
        ' Stores "" when neither option is checked. When RestoreMe reads that back, it leaves both
        ' option buttons unchanged.
        If OptKnitted.Checked = True Then
            ProcessDr("GarmentType") = "K"
        ElseIf OptWoven.Checked = True Then
            ProcessDr("GarmentType") = "W"
        Else
            ProcessDr("GarmentType") = ""
        End If
        ' This value is what the Load handler later gets back from RestoreMe to choose the toolbar
        ' mode.
        ProcessDr("Optype") = OpType
        'Add DataRow to DataTable
        ProcessDt.Rows.Add(ProcessDr)
        'Add DataTable to DataSet
        ProcessDs.Tables.Add(ProcessDt)

        Dim xmlDoc As XmlDocument
        xmlDoc = New XmlDocument()
        xmlDoc.LoadXml(ProcessDs.GetXml)
        Dim objWS As New WovenServ.WovenService()
        objWS.SaveRestore(xmlDoc, Environment.MachineName & Me.Text)
        objWS = Nothing
    End Sub

    ''' <summary>
    ''' Each key release in a text box makes a full service round trip. Combo and option changes
    ''' have no handler here, so they reach the snapshot at the next SaveRestore call from any
    ''' caller.
    ''' </summary>
    Private Sub txtProcess_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProcess.KeyUp
        Call SaveRestore()
    End Sub

    Private Sub txtShCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtShCode.KeyUp
        Call SaveRestore()
    End Sub

    Private Sub txtPoAllow_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoAllow.KeyUp
        Call SaveRestore()
    End Sub

    Private Sub txtRecAllow_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRecAllow.KeyUp
        Call SaveRestore()
    End Sub

    Private Sub txtIssueAllow_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIssueAllow.KeyUp
        Call SaveRestore()
    End Sub

    Private Sub txtSpecName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSpecName.KeyUp
        Call SaveRestore()
    End Sub

    Private Sub txtRecName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRecName.KeyUp
        Call SaveRestore()
    End Sub

    Private Sub txtPoName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoName.KeyUp
        Call SaveRestore()
    End Sub

    Private Sub txtRetName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRetName.KeyUp
        Call SaveRestore()
    End Sub

    Private Sub txtQcName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQcName.KeyUp
        Call SaveRestore()
    End Sub

    Private Sub txtIssueName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIssueName.KeyUp
        Call SaveRestore()
    End Sub

    ''' <summary>
    ''' Fetches the snapshot, converts it with cnvtToDs and, if it holds any table, fills every
    ''' control from row 0 of tblProcessMst and returns that row's OpType. The empty dataset written
    ''' after a successful save has no tables, so "" is returned and the controls keep their values.
    ''' A table that is present must contain tblProcessMst with at least one row.
    ''' </summary>
    Public Function RestoreMe() As String
        Dim TblDs As New DataSet
        Dim xmlDoc As New XmlDocument()
        Dim objWS As New WovenServ.WovenService()
        xmlDoc.LoadXml(objWS.RestoreMe(Environment.MachineName & Me.Text).OuterXml)
        TblDs = cnvtToDs(xmlDoc)

        If TblDs.Tables.Count <> 0 Then
            Dim TblDr As DataRow
            TblDr = TblDs.Tables("tblProcessMst").Rows(0)
            txtProcess.Text = TblDr.Item("Process")
            txtProcess.Tag = TblDr.Item("ProcessId")
            txtShCode.Text = TblDr.Item("ShCode")

            ' Reverses the letter mapping used when saving: "F" gives 0, "T" gives 1, and anything
            ' else gives 2.
            If TblDr.Item("Type") = "F" Then
                CmbType.SelectedIndex = 0
            ElseIf TblDr.Item("Type") = "T" Then
                CmbType.SelectedIndex = 1
            Else
                CmbType.SelectedIndex = 2
            End If
            If TblDr.Item("JobWork") = "Y" Then
                CmbJobWork.SelectedIndex = 0
            Else
                CmbJobWork.SelectedIndex = 1
            End If
            ' Stored values are converted implicitly to text, so a stored 2.5 shows as "2.5".
            txtPoAllow.Text = TblDr.Item("POAllow")
            txtRecAllow.Text = TblDr.Item("RecAllow")
            txtIssueAllow.Text = TblDr.Item("IssueAllow")
            txtSpecName.Text = TblDr.Item("SpecName")
            txtRecName.Text = TblDr.Item("RecName")
            txtPoName.Text = TblDr.Item("POName")
            txtRetName.Text = TblDr.Item("RetName")
            txtQcName.Text = TblDr.Item("QcName")
            txtIssueName.Text = TblDr.Item("IssName")
            If TblDr.Item("PoApp") = "Y" Then
                CmbPoApp.SelectedIndex = 0
            Else
                CmbPoApp.SelectedIndex = 1
            End If

            ' The column's presence is checked first. Without it, both option buttons keep their
            ' current state.
            If TblDr.Table.Columns.Contains("GarmentType") Then
                If TblDr.Item("GarmentType") = "K" Then
                    OptKnitted.Checked = True
                ElseIf TblDr.Item("GarmentType") = "W" Then
                    OptWoven.Checked = True
                End If
            End If

            Return TblDr.Item("OpType")
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' OpType is cleared before the snapshot is written. On the next load the fields are still
    ''' restored from it, but the toolbar goes through CallTblr rather than into add or edit mode.
    ''' </summary>
    Private Sub frmProcessMst_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        OpType = ""
        SaveRestore()
    End Sub

    ''' <summary>
    ''' Function keys map to button indexes: F1 to 0, F2 to 8, F3 to 1, F5 to 5, F6 to 2, F8 to 7
    ''' and F9 to 4. A key does nothing when its button is hidden, and each key needs its index to
    ''' exist in tbrGeneral.Buttons.
    ''' </summary>
    Private Sub frmProcessMst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim shortcut As System.Windows.Forms.ToolBarButtonClickEventArgs
            shortcut = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                tbrGeneral_ButtonClick(sender, shortcut)
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            Dim shortcut As System.Windows.Forms.ToolBarButtonClickEventArgs
            shortcut = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                tbrGeneral_ButtonClick(sender, shortcut)
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            Dim shortcut As System.Windows.Forms.ToolBarButtonClickEventArgs
            shortcut = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then
                tbrGeneral_ButtonClick(sender, shortcut)
            End If
        End If
        If e.KeyCode = Keys.F6 Then
            Dim shortcut As System.Windows.Forms.ToolBarButtonClickEventArgs
            shortcut = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then
                tbrGeneral_ButtonClick(sender, shortcut)
            End If
        End If
        If e.KeyCode = Keys.F8 Then
            Dim shortcut As System.Windows.Forms.ToolBarButtonClickEventArgs
            shortcut = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then
                tbrGeneral_ButtonClick(sender, shortcut)
            End If
        End If
        If e.KeyCode = Keys.F9 Then
            Dim shortcut As System.Windows.Forms.ToolBarButtonClickEventArgs
            shortcut = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then
                tbrGeneral_ButtonClick(sender, shortcut)
            End If
        End If
        ' F10 has no action.
        If e.KeyCode = Keys.F10 Then
        End If

        If e.KeyCode = Keys.F2 Then
            Dim shortcut As System.Windows.Forms.ToolBarButtonClickEventArgs
            shortcut = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then
                tbrGeneral_ButtonClick(sender, shortcut)
            End If
        End If
    End Sub

    Private Sub txtProcess_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProcess.GotFocus
        ' RGB gives an OLE color value, which FromOle turns into a Color for the focus highlight.
        ' LostFocus sets the box back to white.
        txtProcess.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtProcess_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProcess.LostFocus
        txtProcess.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub LinkLabel2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel2.MouseHover
        LinkLabel2.LinkColor = System.Drawing.Color.DarkViolet
    End Sub

    Private Sub LinkLabel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel2.MouseLeave
        ' Restores the resting link color after the hover color set by MouseHover.
        LinkLabel2.LinkColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 0, 64))
    End Sub

    ''' <summary>
    ''' Loads a record through Retrive and, only on success, switches the toolbar to edit/delete
    ''' mode. OpType is not changed here.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If Retrive() = False Then
            Exit Sub
        Else
            Call ToolbarWhenEditOrDelete(tbrGeneral)
        End If
    End Sub
End Class
