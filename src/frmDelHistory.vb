' Lists deletion history records (tblHistory rows with Transaction_Type 3) in the grdDetails
' spread grid and can export that grid to an HTML file. On load, init resets the filters and
' LoadGrid fills the grid. BtnGo then reruns the same query with whatever filters are set. The
' form and user filters are chosen through frmHelp: the shared StrColName/StrColCap/StrColWidth
' arrays and HelpQry are filled before the dialog opens, and the picked row is read back from
' HelpDT. The display name goes into the text box's Text and the id into its Tag, and the queries
' filter on the Tag.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Public Class frmDelHistory
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Numbers match the grid's 1-based column positions that the fill loops set as literals; the
    ''' export starts from FormName, so it covers every column from the first.
    ''' </summary>
    Enum col
        FormName = 1
        UserName = 2
        DelDt = 3
        TranDesc = 4
        Remarks = 5
        Reason = 6
    End Enum

    ''' <summary>
    ''' Runs the query using only the filters in effect; when the date box is unchecked, no date
    ''' condition is added at all, unlike LoadGrid.
    ''' </summary>
    Private Sub BtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGo.Click
        Dim rsAuditTrail As DataSet
        Dim i As Integer
        Dim SQL As String

        SQL = "select HistoryId as TranNo,TranDate as DtTime,UserName,Form_Name as FormName,Transaction_Comments as TranDesc,Reason,TrackChanges as Remarks,'Y' as ReadFlag from tblHistory as HS,tblusermst as U,tblFormdtl as F where HS.UserId=U.UserId and F.Form_id=HS.Form_Id and Transaction_Type=3 "

        If ChkDtbet.Checked Then
            ' The range runs from 00:00 on From up to, not including, 00:00 on the day after To, so
            ' From 1 and To 3 covers three whole days. If From is after To, it matches nothing.
            SQL = SQL & " and TranDate >= '" & Format(DtpFrom.Value, SQLDateFormat) & " 00:00' and TranDate < '" & Format(DtpTo.Value.AddDays(1), SQLDateFormat) & " 00:00'"
        End If

        ' The test looks at the visible Text, but the condition uses the id held in Tag. Single
        ' quotes are doubled so the value stays inside its SQL string literal.
        If Trim(Txtformname.Text) <> "" Then
            SQL = SQL + (" and Hs.Form_ID = '" & Replace(Trim(Convert.ToString(Txtformname.Tag)), "'", "''") & "'")
        End If

        If Trim(TxtUserName.Text) <> "" Then
            SQL = SQL + (" and Hs.UserId = '" & Replace(Trim(Convert.ToString(TxtUserName.Tag)), "'", "''") & "'")
        End If

        SQL = SQL + " Order by TranDate desc "

        Try
            rsAuditTrail = ExecuateQuery(SQL)

            ' The message appears only when no table comes back. A table with zero rows sets
            ' MaxRows to 0 and leaves the grid empty without a message.
            If rsAuditTrail.Tables.Count = 0 Then
                MsgBox("No Record(s) Found!", MsgBoxStyle.Information, "!")
                grdDetails.MaxRows = 0
                Exit Sub
            End If

            grdDetails.MaxRows = rsAuditTrail.Tables(0).Rows.Count

            For i = 0 To rsAuditTrail.Tables(0).Rows.Count - 1
                With grdDetails
                    ' Grid rows are 1-based, so DataTable row 0 goes to grid row 1.
                    .Row = (i + 1)
                    .Col = 1
                    .Text = rsAuditTrail.Tables(0).Rows(i)("FormName")
                    ' The history id is kept as the first column's CellTag, so each grid row can
                    ' be tied back to its tblHistory record.
                    .CellTag = Val(rsAuditTrail.Tables(0).Rows(i)("TranNo"))
                    .Col = 2
                    .Text = rsAuditTrail.Tables(0).Rows(i)("UserName")
                    .Col = 3
                    ' The date and the time are formatted separately and joined with a hyphen into
                    ' one cell.
                    .Text = Format(rsAuditTrail.Tables(0).Rows(i)("DtTime"), "Short date") + "-" + Format(rsAuditTrail.Tables(0).Rows(i)("DtTime"), "Short Time")

                    .Col = 4
                    .Text = rsAuditTrail.Tables(0).Rows(i)("TranDesc")

                    .Col = 5
                    ' ToString is used here so that a null Remarks or Reason turns into text for
                    ' the cell.
                    .Text = rsAuditTrail.Tables(0).Rows(i)("Remarks").ToString()
                    .Col = 6
                    .Text = rsAuditTrail.Tables(0).Rows(i)("Reason").ToString()
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' The pickers are only editable while the date filter is on. LoadGrid still reads DtpTo even
    ''' when the box is unchecked.
    ''' </summary>
    Private Sub ChkDtbet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDtbet.CheckedChanged
        If (ChkDtbet.Checked = True) Then
            DtpFrom.Enabled = True
            DtpTo.Enabled = True
        Else
            DtpFrom.Enabled = False
            DtpTo.Enabled = False
        End If
    End Sub

    Private Sub UserHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Dim objHelpFrm As frmHelp
        Dim StrCondition As String

        Try
            ' The help dialog reads these shared arrays. Index 0 is the visible name column and
            ' index 1 the id column, which gets width 0.
            ReDim StrColName(1)
            ReDim StrColCap(1)
            ReDim StrColWidth(1)

            StrColName(0) = "UserName"
            StrColName(1) = "Userid"

            StrColCap(0) = "UserName"
            StrColCap(1) = "UserId"

            StrColWidth(0) = 250
            StrColWidth(1) = 0

            objHelpFrm = New frmHelp

            StrCondition = ""

            HelpQry = "  select Distinct UserName ,UserId from tblusermst " & "  " & StrCondition

            If objHelpFrm.PopulateControls(0, "User Help", 0, StrDefText, True) = True Then
                objHelpFrm.ShowDialog()
            End If
            ' If nothing was picked, the text box and its Tag keep their previous values.
            If HelpDT.Rows.Count = 0 Then Exit Sub
            TxtUserName.Text = HelpDT.Rows(0)("UserName")
            ' The id stored in Tag is what BtnGo and LoadGrid filter on.
            TxtUserName.Tag = HelpDT.Rows(0)("UserId")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub TxtUserName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtUserName.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            UserHelp(TxtUserName.Text)
        End If
    End Sub

    Private Sub Label4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.Click
        ' A made-up F2 key event lets a click on the label open the same user help that pressing
        ' F2 in the box does.
        Dim F2Args As New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)

        TxtUserName_KeyDown(eventSender, F2Args)
    End Sub

    Private Sub Txtformname_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Txtformname.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            FormHelp(Txtformname.Text)
        End If
    End Sub

    Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click
        ' Same pattern as Label4: a made-up F2 event opens the form help.
        Dim F2Args As New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)

        Call Txtformname_KeyDown(eventSender, F2Args)
    End Sub


    Private Sub FormHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Dim objHelpFrm As frmHelp
        Dim StrCondition As String

        Try
            ReDim StrColName(1)
            ReDim StrColCap(1)
            ReDim StrColWidth(1)

            StrColName(0) = "Form_Name"
            StrColName(1) = "Form_id"

            StrColCap(0) = "FormName"
            StrColCap(1) = "FormId"

            StrColWidth(0) = 250
            StrColWidth(1) = 0

            objHelpFrm = New frmHelp

            StrCondition = ""

            ' StrCondition is always empty here, so the help lists every form in tblFormdtl.
            HelpQry = "  select Distinct Form_Name ,Form_id from tblFormdtl " & "  " & StrCondition

            If objHelpFrm.PopulateControls(1, "Form Help", 1, StrDefText, True) = True Then
                objHelpFrm.ShowDialog()
            End If
            If HelpDT.Rows.Count = 0 Then Exit Sub
            ' The Form_Name and Form_id columns match the names set in StrColName above.
            Txtformname.Text = HelpDT.Rows(0)("Form_Name")
            Txtformname.Tag = HelpDT.Rows(0)("Form_id")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub


    Private Sub Btnclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclear.Click

        init()
    End Sub

    ''' <summary>
    ''' Resets the filters: both text boxes emptied, date filter off, grid emptied, and From set
    ''' seven days before To, which is now. Cmbt needs at least three items for index 2.
    ''' </summary>
    Sub init()
        Txtformname.Text = ""
        TxtUserName.Text = ""
        ChkDtbet.Checked = False
        grdDetails.MaxRows = 0
        DtpFrom.Value = VB.Now.AddDays(-7)

        DtpTo.Value = VB.Now

        Cmbt.SelectedIndex = 2

    End Sub

    Private Sub frmDelHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' init must run before LoadGrid, because LoadGrid builds its date condition from the DtpTo
        ' value that init sets.
        init()
        LoadGrid()
    End Sub

    Sub LoadGrid()
        Dim rsAuditTrail As DataSet
        Dim i As Integer
        Dim SQL As String

        SQL = "select HistoryId as TranNo,TranDate as DtTime,UserName,Form_Name as FormName,Transaction_Comments as TranDesc,Reason,TrackChanges as Remarks,'Y' as ReadFlag from tblHistory as HS,tblusermst as U,tblFormdtl as F where HS.UserId=U.UserId and F.Form_id=HS.Form_Id and Transaction_Type = 3 "

        ' With the box checked, the range is the same From-to-To whole-day range that BtnGo uses.
        If ChkDtbet.Checked Then
            SQL = SQL & " and TranDate >= '" & Format(DtpFrom.Value, SQLDateFormat) & " 00:00' and TranDate < '" & Format(DtpTo.Value.AddDays(1), SQLDateFormat) & " 00:00'"
        Else
            ' With the box unchecked, the range is only the single day of DtpTo. So right after
            ' load, with To set to now, the grid shows only today's deletions.
            SQL = SQL & " and TranDate >= '" & Format(DtpTo.Value, SQLDateFormat) & " 00:00' and TranDate < '" & Format(DtpTo.Value.AddDays(1), SQLDateFormat) & " 00:00'"
        End If

        If Trim(Txtformname.Text) <> "" Then
            SQL = SQL + (" and Form_ID = '" & Replace(Txtformname.Tag.Trim, "'", "''") & "'")
        End If

        If Trim(TxtUserName.Text) <> "" Then
            SQL = SQL + (" and UserId = '" & Replace(TxtUserName.Tag.Trim, "'", "''") & "'")
        End If

        SQL = SQL + " Order by TranDate desc "

        Try
            rsAuditTrail = ExecuateQuery(SQL)

            If rsAuditTrail.Tables.Count = 0 Then
                MsgBox("No Record(s) Found!", MsgBoxStyle.Information, "!")
                grdDetails.MaxRows = 0
                Exit Sub
            End If

            grdDetails.MaxRows = rsAuditTrail.Tables(0).Rows.Count

            For i = 0 To rsAuditTrail.Tables(0).Rows.Count - 1
                With grdDetails
                    .Row = (i + 1)
                    .Col = 1
                    .Text = rsAuditTrail.Tables(0).Rows(i)("FormName")
                    .CellTag = Val(rsAuditTrail.Tables(0).Rows(i)("TranNo"))
                    .Col = 2
                    .Text = rsAuditTrail.Tables(0).Rows(i)("UserName")
                    .Col = 3
                    .Text = Format(rsAuditTrail.Tables(0).Rows(i)("DtTime"), "Short date") + "-" + Format(rsAuditTrail.Tables(0).Rows(i)("DtTime"), "Short Time")

                    .Col = 4
                    .Text = rsAuditTrail.Tables(0).Rows(i)("TranDesc")

                    .Col = 5
                    .Text = rsAuditTrail.Tables(0).Rows(i)("Remarks").ToString()
                    .Col = 6
                    .Text = rsAuditTrail.Tables(0).Rows(i)("Reason").ToString()
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Passes 1 when the box is checked and 0 when it is cleared.
    ''' </summary>
    Private Sub LblSelAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelAll.CheckedChanged
        If ChkSelAll.Checked = True Then
            Markall(1)
        Else
            Markall(0)
        End If
    End Sub

    Sub Markall(ByVal Mark As Integer)


    End Sub

    Private Sub BtnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImport.Click
        Dim MasterFile As String
        Dim Res As Boolean

        Try

            ' Creates the DeleteHistory folder under the application folder if it is missing.
            If Directory.Exists(Application.StartupPath & "\DeleteHistory") = False Then

                Directory.CreateDirectory(Application.StartupPath & "\DeleteHistory")
            End If


            ' Slashes in gDate and the picker texts are swapped for hyphens, because Windows file
            ' names cannot contain "/". The name takes the form "<gDate>[ Date Between <From> and
            ' <To>] ReadType-<Cmbt text>.html", and the bracketed part appears only when the date
            ' filter is on.
            MasterFile = Application.StartupPath & "\DeleteHistory\" & Replace(gDate, "/", "-") & IIf(ChkDtbet.Checked, " Date Between " & Replace(DtpFrom.Text, "/", "-") & " and " & Replace(DtpTo.Text, "/", "-"), "") & " ReadType-" & Cmbt.Text & ".html"
            ' Exports every column from col.FormName (1) to MaxCols and every row up to MaxRows,
            ' so the file holds whatever the last query put in the grid.
            Res = grdDetails.ExportRangeToHTML(col.FormName, 1, grdDetails.MaxCols, grdDetails.MaxRows, MasterFile, True, "C:\Test.Log")
            ' The success message is shown only when the export call returns True. A False result
            ' ends the method silently.
            If Res Then
                MsgBox("File Exported Successfully on " & MasterFile)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
