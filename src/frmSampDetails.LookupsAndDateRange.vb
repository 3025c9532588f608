' Collects report filters for sample details (company, buyer, garment, a country picked into the
' style box, and merchandiser) through lookup dialogs, plus a date range chosen by radio buttons,
' and turns them into an SQL condition fragment. Each lookup puts the chosen name in the textbox's
' Text and its id in the Tag, and the KeyUp handlers blank the Tag when the text is emptied so the
' filter drops and the lookup can reopen. The form's Tag, "P" or "S", decides which panels show on
' load and which date column BuildCondition filters on. SelDate fills and locks the two date
' pickers for a period code and is driven by the radio handlers. BuildCondition reads the Tags,
' radios and pickers, so it reflects whatever those hold when it is called.
Partial Public Class frmSampDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For "P" the approval and job panels are hidden; for "S" the image and fabric checkboxes
    ''' appear and the first approval status is selected. Any other Tag skips straight to Clear.
    ''' </summary>
    Private Sub frmSampDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case Me.Tag
            Case "P"
                pnlApproved.Visible = False
                pnlJobasign.Visible = False
                pnlJobcompleted.Visible = False
            Case "S"
                CheckBoxWithImage.Visible = True
                ChkColor.Visible = True
                ChkColor.Text = "With Fabric"
                ComboBoxApprovalStatus.SelectedIndex = 0
        End Select
        Clear()
    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelHeader.Paint

    End Sub
    Private Sub CompanyHelp()
        Dim Company As New clsGblSearch
        Dim Data As clsGblSearch.CompanyType = Nothing

        ' The trimmed text is the search seed; only a confirmed pick (Ret true) overwrites the
        ' text and stores the numeric id in the Tag.
        Data = Company.CompanyHelp(Trim(txtCompany.Text))
        If Data.Ret Then
            txtCompany.Text = Trim(Data.Company)
            txtCompany.Tag = Val(Data.CompanyId)
            ' Focus moves on to the buyer box only when it can take input.
            If txtBuyer.Enabled Then
                txtBuyer.Focus()
            End If
        End If

    End Sub
    Private Sub BuyerHelp()
        Dim Buyer As New clsGblSearch
        Dim Data As clsGblSearch.BuyerType = Nothing
        ' The buyer group's Tag goes through Val, so an empty or non-numeric Tag is passed as 0.
        Data = Buyer.BuyerHelp(Trim(txtBuyer.Text), True, CInt(Val(txtBGroup.Tag)))
        ' A cancelled lookup leaves the text, Tag and focus as they were.
        If Data.Ret = False Then
            Exit Sub
        End If
        txtBuyer.Text = Data.Buyer
        txtBuyer.Tag = Data.BuyerId
        txtSeason.Focus()
    End Sub
    Private Sub GarmentHelp()
        Dim Garment As New clsGblSearch
        Dim Condition As String
        Dim Data As clsGblSearch.GarmentType = Nothing
        ' A division Tag of 3, for example, narrows the garment search with " and G.DivId=3"; with
        ' no division the condition is left unset.
        If Val(txtDivision.Tag) > 0 Then Condition = " and G.DivId=" & Val(txtDivision.Tag)
        Data = Garment.GarmentMaster(Trim(txtGarment.Text), False, "", Condition)
        If Data.Ret Then
            txtGarment.Text = Trim(Data.Garment)
            txtGarment.Tag = Val(Data.GarmentId)
            txtMerchandiser.Focus()
        End If

    End Sub
    Private Sub Country()
        Dim objCountry As New clsGblSearch
        Dim Data As New clsGblSearch.CountryType
        ' The country lookup fills txtStyle, so its Tag ends up holding a country id, which
        ' BuildCondition filters as Co.CountryId.
        Data = objCountry.CountryMaster("", "Country Master", Trim(txtStyle.Text), 0)
        If Data.Ret Then
            txtStyle.Text = Trim(Data.Country)
            txtStyle.Tag = Trim(Data.CountryId)
        End If
        Data = Nothing
        objCountry = Nothing
    End Sub

    Public Function UsersHelp() As Boolean
        Dim User As New clsGblSearch
        Dim Data As clsGblSearch.UsersType = Nothing
        ' On a confirmed pick the user id goes to the Tag and the user name replaces the typed
        ' text.
        Data = User.UsersHelp(Trim(txtMerchandiser.Text), 1, "Y", "Users Help")
        If Data.Ret Then
            txtMerchandiser.Tag = Data.Userid
            txtMerchandiser.Text = Data.Username
        End If
    End Function
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        ' The lookup opens only while the Tag is 0. Val("") is 0, so once KeyUp has blanked the
        ' Tag, Enter or F2 opens it again; after a pick those keys do nothing until the text is
        ' cleared.
        If Val(txtBuyer.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then BuyerHelp()
    End Sub
    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        ' Blanking the Tag with the text keeps BuildCondition from filtering on a buyer the user
        ' has erased.
        If Trim(txtBuyer.Text) = "" Then txtBuyer.Tag = ""
    End Sub
    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If Val(txtCompany.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then CompanyHelp()
    End Sub
    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If Trim(txtCompany.Text) = "" Then txtCompany.Tag = ""
    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        ' Unlike the other boxes, Enter or F2 here opens the lookup whatever the Tag holds.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then StyleHelp()
    End Sub
    Private Sub txtCountry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyUp
        If Trim(txtStyle.Text) = "" Then txtStyle.Tag = ""
    End Sub

    Private Sub txtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyDown
        If Val(txtGarment.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then GarmentHelp()
    End Sub
    Private Sub txtGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyUp
        If Trim(txtGarment.Text) = "" Then txtGarment.Tag = ""
    End Sub

    Private Sub txtMerchandiser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMerchandiser.KeyDown
        If Val(txtMerchandiser.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then UsersHelp()
    End Sub
    Private Sub txtMerchandiser_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMerchandiser.KeyUp
        If Trim(txtMerchandiser.Text) = "" Then txtMerchandiser.Tag = ""
    End Sub
    ''' <summary>
    ''' Both pickers are first reset to today and enabled, then the period code sets the range and
    ''' locks the pickers. An unrecognised code leaves today to today, editable. Any exception is
    ''' shown in a message box rather than raised.
    ''' </summary>
    Public Function SelDate(ByVal OpType As String) As Object
        Dim ind As String
        Dim Today As Date
        Try
            ' Formatting to day, month, year drops the time part, so the pickers start at today's
            ' date alone.
            Today = Format(Date.Now.Date, "dd/MM/yyyy")
            DtpFromDt.Value = Format(Today, "dd/MM/yyyy")
            dtptoDate.Text = Format(Today, "dd/MM/yyyy")
            DtpFromDt.Enabled = True
            dtptoDate.Enabled = True
            Select Case OpType
                Case "Custom"
                    ind = "Report will be generated from the period specified"
                Case "ON"
                    ' "ON" keeps only the from picker editable, because BuildCondition uses that
                    ' one date for both ends.
                    dtptoDate.Enabled = False
                    ind = "Report will be generated as on date"
                Case "WD"
                    ind = "Report will be generated from start of this Week till today"
                    ' Weekday with Sunday as first day returns 1 to 7. On a Wednesday it returns
                    ' 4, so the from date is three days back, the Sunday that starts the week; on
                    ' a Sunday it is today.
                    DtpFromDt.Value = DateAdd("d", -(Weekday(Today, FirstDayOfWeek.Sunday) - 1), Today)
                    dtptoDate.Value = Format(Today, "dd/MM/yyyy")
                    DtpFromDt.Enabled = False
                    dtptoDate.Enabled = False
                Case "MD"
                    ind = "Report will be generated from start of this month till today"
                    ' The first of the month is built as a day-first string; in month 8 it reads
                    ' "01/8/" followed by the year.
                    DtpFromDt.Value = Format(CDate("01/" & Month(Today) & "/" & Year(Today)), "dd/MM/yyyy")
                    dtptoDate.Value = Format(Today, "dd/MM/yyyy")
                    DtpFromDt.Enabled = False
                    dtptoDate.Enabled = False
                Case "YD"
                    ind = "Report will be generated from start of this year till today"
                    DtpFromDt.Value = CDate("01/01/" & Year(Today))
                    dtptoDate.Value = Format(Today, "dd/MM/yyyy")
                    DtpFromDt.Enabled = False
                    dtptoDate.Enabled = False
                Case "FY"
                    ind = "Report will be generated from start to End of this year"
                    DtpFromDt.Value = CDate("01/01/" & Year(Today))
                    dtptoDate.Value = CDate("31/12/" & Year(Today))
                    DtpFromDt.Enabled = False
                    dtptoDate.Enabled = False
                Case "FIY"
                    ind = "Report will be generated from start to End of Fical year"
                    ' The fiscal year runs April to March. From month 4 on, it starts this April;
                    ' in months 1 to 3 it started last April. In month 2, for example, the range
                    ' is 1 April of the previous year to 31 March of this one.
                    If Month(Today) >= 4 Then
                        DtpFromDt.Value = CDate("01/04/" & Year(Today))
                        ' + binds tighter than &, so the year is increased before it is joined to
                        ' the string.
                        dtptoDate.Value = CDate("31/03/" & Year(Today) + 1)
                    Else
                        DtpFromDt.Value = CDate("01/04/" & Year(Today) - 1)
                        dtptoDate.Value = CDate("31/03/" & Year(Today))
                    End If
                    DtpFromDt.Enabled = False
                    dtptoDate.Enabled = False
                Case "NO"
                    ' The pickers keep today's date but are locked; BuildCondition adds no date
                    ' clause while RadNo is checked.
                    ind = "Report will be generated Without Date Selection"
                    DtpFromDt.Enabled = False
                    dtptoDate.Enabled = False
            End Select
        Catch EX As Exception
            MsgBox(EX.ToString, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function

    Private Sub RadCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadCustom.CheckedChanged
        ' Each handler acts only when its button becomes checked, so the button being unchecked in
        ' the same switch does not apply its own range.
        If RadCustom.Checked Then SelDate("Custom")
    End Sub
    Private Sub RadFiscalYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadFiscalYear.CheckedChanged
        If RadFiscalYear.Checked Then SelDate("FIY")
    End Sub
    Private Sub RadFullYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadFullYear.CheckedChanged
        If RadFullYear.Checked Then SelDate("FY")
    End Sub
    Private Sub RadMonthtoDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadMonthtoDate.CheckedChanged
        If RadMonthtoDate.Checked Then SelDate("MD")
    End Sub
    Private Sub RadOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadOn.CheckedChanged
        If RadOn.Checked Then SelDate("ON")
    End Sub
    Private Sub RadWeektoDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadWeektoDate.CheckedChanged
        If RadWeektoDate.Checked Then SelDate("WD")
    End Sub
    Private Sub RadYeartoDateCurrent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadYeartoDateCurrent.CheckedChanged
        If RadYeartoDateCurrent.Checked Then SelDate("YD")
    End Sub
    ''' <summary>
    ''' Starts empty and appends clauses that each begin with " And", so the result is either empty
    ''' or ready to follow an existing WHERE condition. Company 5 and buyer 12, for example, give "
    ''' And C.CompanyId  =  5 And B.BuyerId  = 12". An id filter is added only when its Tag is
    ''' numeric and non-zero.
    ''' </summary>
    Private Function BuildCondition() As String
        Dim myCondition As String = ""
        If Val(txtCompany.Tag) <> 0 Then myCondition = myCondition & " And C.CompanyId  =  " & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) <> 0 Then myCondition = myCondition & " And B.BuyerId  = " & Val(txtBuyer.Tag)
        If Val(txtGarment.Tag) <> 0 Then myCondition = myCondition & " And  G.GarmentId  = " & Val(txtGarment.Tag)
        If Val(txtStyle.Tag) <> 0 Then myCondition = myCondition & " And  Co.CountryId  =  " & Val(txtStyle.Tag)
        If Val(txtMerchandiser.Tag) <> 0 Then myCondition = myCondition & " And  U.UserId  = " & Val(txtMerchandiser.Tag)

        ' Sample mode adds the approval and job filters; when neither button of a yes/no pair is
        ' checked, that pair adds nothing.
        If Me.Tag = "S" Then
            If RadApprovedYes.Checked Then
                myCondition = myCondition & " And S.Approved  = 'Y'"
            ElseIf RadapprovedNo.Checked Then
                myCondition = myCondition & " And S.Approved = 'N'"
            End If
            ' Job assignment has only a Yes filter, a job number above zero.
            If RadJobassignYes.Checked Then
                myCondition = myCondition & " And S.JobNo > 0 "
            End If
            If RadJobCompletedYes.Checked Then
                myCondition = myCondition & " And S.CompleteFlag = 'Y'"
            ElseIf RadJobCompletedNo.Checked Then
                myCondition = myCondition & " And S.CompleteFlag = 'N'"
            End If

            ' Dates are written as dd/MM/yyyy with the invariant culture and read back by SQL
            ' Server's style 103, which expects that order, so the result does not depend on
            ' either machine's regional settings.
            If Not RadNo.Checked Then
                If RadOn.Checked Then

                    ' As-on mode uses the from date for both ends of BETWEEN, so the range covers
                    ' that single date.
                    myCondition = myCondition & " And S.JobDate between Convert(Datetime,'" & DtpFromDt.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
                    myCondition = myCondition & " And Convert(Datetime,'" & DtpFromDt.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"

                Else

                    myCondition = myCondition & " And S.JobDate between Convert(Datetime,'" & DtpFromDt.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
                    myCondition = myCondition & " And Convert(Datetime,'" & dtptoDate.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"

                End If
            End If
        Else

            ' Mode "P" applies the same date rules to P.IDeliveryOn instead of S.JobDate. Any
            ' other Tag gets only the id filters.
            If Me.Tag = "P" Then

                If Not RadNo.Checked Then
                    If RadOn.Checked Then
                        myCondition = myCondition & " And P.IDeliveryOn between Convert(Datetime,'" & DtpFromDt.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
                        myCondition = myCondition & " And  Convert(Datetime,'" & DtpFromDt.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
                    Else
                        myCondition = myCondition & " And P.IDeliveryOn between Convert(Datetime,'" & DtpFromDt.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
                        myCondition = myCondition & " And Convert(Datetime,'" & dtptoDate.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
                    End If
                End If
            End If
        End If
        Return myCondition
    End Function
End Class
