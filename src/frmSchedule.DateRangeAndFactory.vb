' Builds the filter pieces and the date range for a schedule report, and handles the choice
' between filtering by buyer or by production unit. GetCondition and DateCond each return SQL
' fragments that start with " and ", so a caller can append them to an existing WHERE clause.
' DateCond reads the two date pickers, which SelDate fills from a preset number chosen by the
' radio buttons. Lookup text boxes keep the chosen record's id in Tag; GetCondition reads it
' through Val, and it is cleared when the text is emptied. HistorySave fills the shared History_
' fields before it calls SaveHistory.
Partial Public Class frmSchedule
    Inherits System.Windows.Forms.Form

    Structure DelStruct
        Dim IntDay As Long
        Dim IntYear As Long
        Dim intMonth As Long
        Dim intSlNo As Long
    End Structure
    ''' <summary>
    ''' Each optional filter is added only when its Tag gives a non-zero Val or the style box is not
    ''' blank, so an empty or non-numeric Tag drops that filter.
    ''' </summary>
    Private Function GetCondition() As String
        Dim strCond As String

        If Val(TxtCompany.Tag) <> 0 Then strCond = strCond & " and M.CompanyId=" & Val(TxtCompany.Tag)
        ' Unlike the other ids, the buyer Tag goes into the SQL as trimmed text rather than
        ' through Val.
        If Val(TxtBuyer.Tag) <> 0 Then strCond = strCond & " And M.Buyerid=" & Trim(TxtBuyer.Tag)
        If Val(TxtMerch.Tag) <> 0 Then strCond = strCond & " and M.Userid = " & Val(TxtMerch.Tag)
        ' Single quotes are doubled so that a style such as O'Neil becomes 'O''Neil' inside the
        ' SQL literal.
        If Trim(TxtStyle.Text).Length > 0 Then strCond = strCond & " and M.StyleNo = '" & Replace(Trim(TxtStyle.Text), "'", "''") & "' "

        ' The buyer-list restriction is appended on every call, whatever else is set; since it
        ' follows "in", strBuyerIds must already be a bracketed list.
        strCond = strCond & " and M.BuyerId in " & gblUserDet.strBuyerIds

        Return strCond
    End Function
    Private Function DateCond() As String
        Dim strCond As String
        ' The dates are sent day-first, and convert style 103 reads dd/mm/yyyy, so the parse does
        ' not depend on the server's language setting; Between includes both ends.
        strCond = " and ShipDt Between convert(datetime,'" & Format(DtpCustomFrom.Value, "dd/MM/yyyy") & "',103) and convert(datetime,'" & Format(DtpCustomTo.Value, "dd/MM/yyyy") & "',103)"
        Return strCond
    End Function

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Rad1Half_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad1Half.CheckedChanged
        If Rad1Half.Checked = True Then SelDate(8)
    End Sub

    Private Sub Rad2Half_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad2Half.CheckedChanged
        If Rad2Half.Checked = True Then SelDate(9)
    End Sub
    ''' <summary>
    ''' Both pickers are first reset to today and enabled, then each case sets its range and locks
    ''' the pickers. Cases 0 and 7 keep today's values, and case 1 locks only the To picker. A
    ''' number outside 0 to 9 leaves both pickers at today and editable.
    ''' </summary>
    Function SelDate(ByVal OptType As Integer)
        Dim strOpt As String
        Dim CurDate As Date
        Try
            CurDate = Format(Today.Date, "dd/MM/yyyy")
            DtpCustomFrom.Value = Format(CurDate, "dd/MM/yyyy")
            DtpCustomTo.Text = Format(CurDate, "dd/MM/yyyy")
            DtpCustomFrom.Enabled = True
            DtpCustomTo.Enabled = True
            Select Case OptType
                Case 0
                    strOpt = "Report will be generated from the period specified"
                Case 1
                    DtpCustomTo.Enabled = False
                    strOpt = "Report will be generated as on date"
                Case 2
                    strOpt = "Report will be generated from start of this Week till today"
                    ' Weekday counts Sunday as 1, so a Wednesday steps back three days, to the
                    ' Sunday before.
                    DtpCustomFrom.Value = DateAdd("d", 1 - Weekday(CurDate), CurDate)
                    DtpCustomTo.Value = Format(CurDate, "dd/MM/yyyy")
                    DtpCustomFrom.Enabled = False
                    DtpCustomTo.Enabled = False
                Case 3
                    strOpt = "Report will be generated from start of this month till today"
                    ' The first of the month is built as a day-first string, for example 01/5/
                    ' plus the year for any day in May, and then converted with CDate.
                    DtpCustomFrom.Value = Format(CDate("01/" & Month(CurDate) & "/" & Year(CurDate)), "dd/MM/yyyy")
                    DtpCustomTo.Value = Format(CurDate, "dd/MM/yyyy")
                    DtpCustomFrom.Enabled = False
                    DtpCustomTo.Enabled = False

                Case 4
                    strOpt = "Report will be generated from start of this year till today"

                    DtpCustomFrom.Value = CDate("01/" & "01/" & Year(CurDate))
                    DtpCustomTo.Value = Format(CurDate, "dd/MM/yyyy")
                    DtpCustomFrom.Enabled = False
                    DtpCustomTo.Enabled = False
                Case 5
                    strOpt = "Report will be generated from start to End of this year"
                    DtpCustomFrom.Value = CDate("01/" & "01/" & Year(CurDate))
                    DtpCustomTo.Value = CDate("31/12/" & Year(CurDate))
                    DtpCustomFrom.Enabled = False
                    DtpCustomTo.Enabled = False
                Case 6
                    strOpt = "Report will be generated from start to End of Fical year"
                    ' The fiscal year runs from April to March, so a February date belongs to the
                    ' year that began the previous April.
                    If Month(CurDate) >= 4 Then
                        DtpCustomFrom.Value = CDate("01/" & "04/" & Year(CurDate))
                        ' The + binds tighter than &, so the year is incremented as a number
                        ' before it is joined into the string.
                        DtpCustomTo.Value = CDate("31/" & "03/" & Year(CurDate) + 1)
                    Else
                        DtpCustomFrom.Value = CDate("01/" & "04/" & Year(CurDate) - 1)
                        DtpCustomTo.Value = CDate("31/" & "03/" & Year(CurDate))
                    End If
                    DtpCustomFrom.Enabled = False
                    DtpCustomTo.Enabled = False
                Case 7
                    strOpt = "Report will be generated Without Date Selection"
                    DtpCustomFrom.Enabled = False
                    DtpCustomTo.Enabled = False

                ' Cases 8 and 9 split the calendar year into halves, January to June and July to
                ' December.
                Case 8
                    strOpt = "Report will be generated from start to End of Fical year"

                    DtpCustomFrom.Value = CDate("01/" & "01/" & Year(CurDate))
                    DtpCustomTo.Value = CDate("30/" & "06/" & Year(CurDate))

                    DtpCustomFrom.Enabled = False
                    DtpCustomTo.Enabled = False
                Case 9
                    strOpt = "Report will be generated from start to End of Fical year"

                    DtpCustomFrom.Value = CDate("01/" & "07/" & Year(CurDate))
                    DtpCustomTo.Value = CDate("31/" & "12/" & Year(CurDate))

                    DtpCustomFrom.Enabled = False
                    DtpCustomTo.Enabled = False

            End Select
        Catch ex As Exception
            ' Any failure, such as a date string that CDate cannot read, is shown in a message
            ' box, and the pickers stay as far as the method got.
            MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
        End Try

    End Function

    Private Sub RadFiscialYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadFiscialYear.CheckedChanged
        If RadFiscialYear.Checked = True Then SelDate(6)
    End Sub

    Private Sub RadFullYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadFullYear.CheckedChanged
        If RadFullYear.Checked = True Then SelDate(5)
    End Sub

    Private Sub LiLblBuyer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LiLblBuyer.LinkClicked

    End Sub

    Private Sub LLblMerch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLblMerch.LinkClicked

    End Sub

    Private Sub LLblStyle_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLblStyle.LinkClicked
    End Sub

    Private Sub HistorySave()
        ' The History_ fields are shared state, so they are all set before SaveHistory runs.
        History_Form_Id = 52
        History_Transaction_Comments = "Style : " & Trim(TxtStyle.Text)
        History_Transaction_Type = "Print"
        ' The track-change note is cut to 200 characters; it is empty when the label was never
        ' clicked.
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' Cancelling the InputBox returns an empty string, which clears any earlier note.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", "")
    End Sub

    Private Sub LabelFactory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelFactory.Click
        ' A click on the label passes a fake Enter key, so it opens the same lookup as the
        ' keyboard does.
        Dim eventArgs As New System.Windows.Forms.KeyEventArgs(Keys.Enter)
        TxtFactory_KeyDown(sender, eventArgs)
    End Sub

    Private Sub TxtFactory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFactory.KeyDown
        ' Keys.Return has the same value as Keys.Enter, so the label's fake Enter opens the
        ' lookup, and so does F2.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then FactoryUnitHelp()
    End Sub

    Private Sub TxtFactory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFactory.KeyUp
        ' Emptying the text also drops the stored id, so no stale factory id outlives the visible
        ' text.
        If Trim(TxtFactory.Text) = "" Then
            TxtFactory.Tag = ""
        End If
    End Sub

    Private Sub RadioButtonBuyer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonBuyer.CheckedChanged
        If RadioButtonBuyer.Checked = True Then
            ' Switching mode clears both boxes and their ids, so only one of the buyer or factory
            ' filters can be set at a time.
            TxtFactory.Text = "" : TxtFactory.Tag = "" : TxtFactory.Enabled = False : LabelFactory.Enabled = False
            TxtBuyer.Text = "" : TxtBuyer.Tag = "" : TxtBuyer.Enabled = True : LiLblBuyer.Enabled = True
            ' In a one-line If, every statement after Then is conditional, so the Enabled change
            ' also runs only when the combo has items.
            If CmbMonthAndDay.Items.Count > 0 Then CmbMonthAndDay.SelectedIndex = 0 : CmbMonthAndDay.Enabled = True
        End If
    End Sub

    Private Sub RadioButtonFactory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonFactory.CheckedChanged
        If RadioButtonFactory.Checked = True Then
            TxtFactory.Text = "" : TxtFactory.Tag = "" : TxtFactory.Enabled = True : LabelFactory.Enabled = True
            TxtBuyer.Text = "" : TxtBuyer.Tag = "" : TxtBuyer.Enabled = False : LiLblBuyer.Enabled = False
            ' In factory mode the month/day combo goes back to its first item and is locked.
            If CmbMonthAndDay.Items.Count > 0 Then CmbMonthAndDay.SelectedIndex = 0 : CmbMonthAndDay.Enabled = False
        End If
    End Sub

    Private Sub FactoryUnitHelp()
        Dim clsGblSrch As New clsGblSearch
        Dim FactoryInfo As New clsGblSearch.GenMasterType
        Dim condt As String
        ' The lookup lists only accounts whose type is U or S.
        condt = " And AccType in ('U','S') "

        ' The current text is passed as the starting search value, and the text box changes only
        ' when the lookup reports success through Ret.
        FactoryInfo = clsGblSrch.GeneralMaster(condt, "Production Unit Help", Trim(TxtFactory.Text))
        If FactoryInfo.Ret = True Then
            TxtFactory.Text = Trim(FactoryInfo.AccName)
            ' The Tag keeps the numeric id through Val, which is the value this kind of lookup box
            ' uses for its filter.
            TxtFactory.Tag = Val(FactoryInfo.AccId)
        End If
    End Sub

End Class
