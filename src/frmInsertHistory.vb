' Lists entries from the tblDellog log table in a grid and lets the user tick rows as read, then
' writes that flag back. On load, init sets a seven-day window and LoadGrid shows only the unread
' entries in it. BtnGo runs a broader search, filtered by an optional date range, form name and
' user name. Both fill the same grid columns, numbered by the col enum, and store each row's
' TranNo in the form-name cell's CellTag, which BtnUpdate_Click reads back to target its updates.
' F2 in either text box, or a click on its label, opens the shared help picker to fill that box.
Imports System.Data.SqlClient
Imports System.Data

Public Class frmInsertHistory

    ''' <summary>
    ''' Grid column numbers, starting at 1. Column 1 holds the read checkbox, whose Value is 1 or 0,
    ''' while AlRead keeps the raw ReadFlag text and is hidden at load.
    ''' </summary>
    Enum col
        ReadFlag = 1
        FormName = 2
        UserName = 3
        DelDt = 4
        TranDesc = 5
        Machine = 6
        Remarks = 7
        Reason = 8
        AlRead = 9
        ReadyBy = 10
    End Enum
    ''' <summary>
    ''' Builds the filter by appending " and ..." clauses to a "where 1=1" base, so each optional
    ''' filter can be added on its own without tracking whether a where clause has started yet.
    ''' </summary>
    Private Sub BtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGo.Click
        Dim ds As DataSet, sql As String, i As Integer
        sql = "Select TranNo,DtTime,UserName,FormName,TranDesc,Machine,Remarks,ReadFlag,ReadUser,Reason from tblDellog where 1=1"
        If ChkDtbet.Checked = True Then
            ' Whole days are covered: from 00:00 on the From date up to, but not including, 00:00 on
            ' the day after the To date. For example, From 1st and To 3rd takes in three days.
            sql = sql & " and Dttime >= '" & Format(DtpFrom.Value, ModMain.SQLDateFormat) & " 00:00' and Dttime < '" & Format(DtpTo.Value.AddDays(1), ModMain.SQLDateFormat) & " 00:00'"

        End If
        If Trim(Txtformname.Text) <> "" Then
            ' Quotes inside the typed text are doubled, so a name containing an apostrophe stays
            ' inside the SQL string literal.
            sql = sql & " and FormName = '" & Replace(Txtformname.Text.Trim, "'", "''") & "'"
        End If
        If Trim(TxtUserName.Text) <> "" Then
            sql = sql & " and UserName = '" & Replace(TxtUserName.Text.Trim, "'", "''") & "'"
        End If
        Try
            ds = ExecuateQuery(sql)
            ' A result with no tables clears the grid and shows a message. A table with zero rows
            ' instead sets MaxRows to 0 and skips the loop, with no message.
            If ds.Tables.Count = 0 Then
                MsgBox("No Record(s) Found!", MsgBoxStyle.Information, "!")
                grdDetails.MaxRows = 0
                Exit Sub
            Else
                grdDetails.MaxRows = ds.Tables(0).Rows.Count
            End If

            For i = 0 To ds.Tables(0).Rows.Count - 1
                With grdDetails
                    ' Grid rows are 1-based and DataTable rows are 0-based, hence the i + 1. The
                    ' literal column numbers here match the col enum values used in LoadGrid.
                    .Row = i + 1
                    .Col = 2
                    .Text = ds.Tables(0).Rows(i).Item("FormName")
                    ' The transaction number is kept in the form-name cell's CellTag, and the
                    ' update code reads it back from column 2 to pick the row to change.
                    .CellTag = Val(ds.Tables(0).Rows(i).Item("TranNo"))

                    .Col = 3
                    .Text = ds.Tables(0).Rows(i).Item("UserName")

                    .Col = 4
                    ' Date and time are joined with a hyphen, each in the machine's short format.
                    .Text = Format(ds.Tables(0).Rows(i).Item("DtTime"), "Short date") & "-" & Format(ds.Tables(0).Rows(i).Item("DtTime"), "Short Time")

                    .Col = 5
                    .Text = ds.Tables(0).Rows(i).Item("TranDesc")

                    .Col = 7
                    .Text = ds.Tables(0).Rows(i).Item("Remarks")

                    .Col = 8
                    .Text = ds.Tables(0).Rows(i).Item("Reason")

                    .Col = 6
                    .Text = ds.Tables(0).Rows(i).Item("Machine")

                    .Col = 9
                    .Text = ds.Tables(0).Rows(i).Item("ReadFlag")

                    .Col = 10
                    .Text = ds.Tables(0).Rows(i).Item("ReadUser")

                    .Col = 1
                    ' A ReadFlag of "Y" ticks the checkbox (1); any other value leaves it clear
                    ' (0).
                    .Value = IIf(ds.Tables(0).Rows(i).Item("ReadFlag") = "Y", 1, 0)
                End With
            Next i

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

   
    ''' <summary>
    ''' Walks every grid row, not just the changed ones, and sends one update per row through the
    ''' web service. An unticked row is therefore set back to "N" with an empty ReadUser even if it
    ''' was marked read before. A failure on any row jumps to the catch: earlier rows stay written
    ''' and later rows are not touched.
    ''' </summary>
    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TranNo As Long, i As Integer, Ustr As String, Ns As String, ReadFlag As String, ReadUser As String, rStr As String
        If grdDetails.MaxRows = 0 Then
            MsgBox("Select Record(s) for Update!", MsgBoxStyle.Information, Me.Text)
            BtnGo.Focus()
            Exit Sub
        End If
        

        Try

            For i = 1 To grdDetails.MaxRows
                With grdDetails
                    .Row = i
                    .Col = 1
                    ReadFlag = IIf(.Value = 0, "N", "Y")
                    If ReadFlag = "Y" Then
                        ' Only a ticked row records the current user as its reader.
                        ReadUser = gblUserDet.strUserName
                    Else
                        ReadUser = ""
                    End If
                    .Col = 2
                    TranNo = Val(.CellTag)

                    Ustr = "Update tblDellog set ReadFlag ='" & ReadFlag & "', ReadUser ='" & Replace(ReadUser, "'", "''") & "' where Tranno = " & TranNo & ""
                    ' A new service instance is created for each row.
                    Dim Test As New Target.WovenServ.WovenService
                    rStr = Test.ExecuteQuery(Ustr).OuterXml
                End With
            Next i
            MsgBox("Record Updated", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The date pickers can be used only while the date filter is on. This matches BtnGo_Click,
    ''' which ignores the pickers otherwise.
    ''' </summary>
    Private Sub ChkDtbet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDtbet.CheckedChanged
        If ChkDtbet.Checked = True Then
            DtpFrom.Enabled = True
            DtpTo.Enabled = True
        Else
            DtpFrom.Enabled = False
            DtpTo.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Prepares the shared help picker for a one-column list. The column name, caption and width
    ''' arrays and HelpQry must all be set before PopulateControls, which receives the current text
    ''' as its default. After the dialog closes, the first row of HelpDT, if there is one, becomes
    ''' the user name.
    ''' </summary>
    Private Sub UserHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Try
            Dim SearchStr As String
            ReDim StrColName(0)
            ReDim StrColCap(0)
            ReDim StrColWidth(0)
            StrColName(0) = "UserName"
            StrColCap(0) = "UserName"
            StrColWidth(0) = 250
            Dim Hlp As New frmHelp
            SearchStr = ""
            HelpQry = "  select Distinct UserName from tblDellog   " & SearchStr
            If Hlp.PopulateControls(0, "User Help", 0, StrDefText, True) = True Then
                Hlp.ShowDialog()
            End If
            If Not HelpDT.Rows.Count = 0 Then
                TxtUserName.Text = HelpDT.Rows(0).Item("UserName")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub TxtUserName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUserName.KeyDown
        If e.KeyCode = Keys.F2 Then
            Call UserHelp(TxtUserName.Text)
        End If
    End Sub
    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        ' Clicking the label passes a made-up F2 key press, so it follows the same path as the
        ' keyboard shortcut.
        Dim F2Args As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TxtUserName_KeyDown(sender, F2Args)
    End Sub
    Private Sub Txtformname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtformname.KeyDown
        If e.KeyCode = Keys.F2 Then
            Call FormHelp(Txtformname.Text)
        End If
    End Sub
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim F2Args As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call Txtformname_KeyDown(sender, F2Args)
    End Sub
    ''' <summary>
    ''' Follows the same sequence as UserHelp, but lists the distinct form names in the log table
    ''' and fills the form-name box.
    ''' </summary>
    Private Sub FormHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Dim Sql As String
        Try
            Dim SearchStr As String
            ReDim StrColName(0)
            ReDim StrColCap(0)
            ReDim StrColWidth(0)
            StrColName(0) = "FormName"
            StrColCap(0) = "FormName"
            StrColWidth(0) = 250

            Dim Hlp As New frmHelp

            SearchStr = ""
            HelpQry = "  select Distinct FormName from tblDellog   " & SearchStr
            If Hlp.PopulateControls(0, "Form Help", 0, StrDefText, True) = True Then
                Hlp.ShowDialog()
            End If
            If Not HelpDT.Rows.Count = 0 Then
                Txtformname.Text = HelpDT.Rows(0).Item("FormName")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub Btnclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclear.Click
        init()

    End Sub
    ''' <summary>
    ''' Clears the filters and empties the grid. The pickers default to the seven days ending now,
    ''' and LoadGrid uses them at start-up.
    ''' </summary>
    Public Sub init()
        Txtformname.Text = ""
        TxtUserName.Text = ""
        ChkDtbet.Checked = False
        grdDetails.MaxRows = 0
        DtpFrom.Value = Now.AddDays(-7)
        DtpTo.Value = Now

    End Sub
    Private Sub frmDelHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A zero width hides the raw AlRead text column; the checkbox in the ReadFlag column shows
        ' the same flag.
        grdDetails.set_ColWidth(col.AlRead, 0.0#)
        init()
        ' Must run after init, because LoadGrid reads the date pickers that init has just set.
        LoadGrid()

    End Sub
    ''' <summary>
    ''' Unlike BtnGo_Click, always filters on ReadFlag = 'N' and on the picker dates, whether or not
    ''' the date box is ticked. If the form is opened on the 10th, it lists unread entries from
    ''' 00:00 on the 3rd up to, but not including, 00:00 on the 11th.
    ''' </summary>
    Public Sub LoadGrid()
        Dim ds As DataSet, sql As String, i As Integer
        sql = "Select TranNo,DtTime ,UserName,FormName,TranDesc,Machine,Remarks,ReadFlag,ReadUser,Reason from tblDellog where 1=1"
        sql = sql + " and ReadFlag='N'"
       
        sql = sql & " and DtTime >= '" & Format(DtpFrom.Value, ModMain.SQLDateFormat) & " 00:00' and DtTime < '" & Format(DtpTo.Value.AddDays(1), ModMain.SQLDateFormat) & " 00:00'"
        Try
            ds = ExecuateQuery(sql)
            If ds.Tables.Count = 0 Then
                MsgBox("No Record(s) Found!", MsgBoxStyle.Information, "!")
                grdDetails.MaxRows = 0
                Exit Sub
            Else
                grdDetails.MaxRows = ds.Tables(0).Rows.Count
            End If

            For i = 0 To ds.Tables(0).Rows.Count - 1
                With grdDetails
                    .Row = i + 1
                    .Col = col.FormName
                    .Text = ds.Tables(0).Rows(i).Item("FormName")
                    .CellTag = Val(ds.Tables(0).Rows(i).Item("TranNo"))

                    .Col = col.UserName
                    .Text = ds.Tables(0).Rows(i).Item("UserName")

                    .Col = col.DelDt
                    .Text = Format(ds.Tables(0).Rows(i).Item("DtTime"), "Short date") & "-" & Format(ds.Tables(0).Rows(i).Item("DtTime"), "Short Time")

                    .Col = col.TranDesc
                    .Text = ds.Tables(0).Rows(i).Item("TranDesc")

                    .Col = col.Remarks
                    .Text = ds.Tables(0).Rows(i).Item("Remarks")

                    .Col = col.Reason
                    .Text = ds.Tables(0).Rows(i).Item("Reason")

                    .Col = col.Machine
                    .Text = ds.Tables(0).Rows(i).Item("Machine")

                    .Col = col.AlRead
                    .Text = ds.Tables(0).Rows(i).Item("ReadFlag")

                    .Col = col.ReadyBy
                    .Text = ds.Tables(0).Rows(i).Item("ReadUser")

                    .Col = col.ReadFlag
                    .Value = IIf(ds.Tables(0).Rows(i).Item("ReadFlag") = "Y", 1, 0)

                End With
            Next i

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub LblSelAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Sets the checkbox in every row to Mark, with 1 to tick and 0 to clear. Nothing is saved
    ''' until the update code runs.
    ''' </summary>
    Public Sub Markall(ByVal Mark As Integer)
        Dim i As Integer
        For i = 1 To grdDetails.MaxRows
            With grdDetails
                .Row = i
                .Col = col.ReadFlag
                .Value = Mark
            End With
        Next i
    End Sub


    Private Sub BtnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
