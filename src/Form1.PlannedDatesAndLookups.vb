Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Web.Mail
Imports Microsoft.Office.Interop
Imports System.Text
Imports System.Math


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes each critical-path task's planned date from a header start date, and handles the
    ''' grid, lookup, delete and Backspace actions that edit the header and task rows feeding that
    ''' calculation. RefreshList runs ValidToCalculate, then CalculatePlannedDate, then rebinds the
    ''' grid, so every task after the first must name a dependant task before dates are worked out.
    ''' The calculation reads the CriticalPathS Header and Detail tables, the HolidayS Holiday table
    ''' and the form-level WeekDay. IPOHelp sets WeekDay from the chosen company. The calculation
    ''' writes PlannedDate back into Detail and lists the holidays it crosses in lsvHolidays. Lookup
    ''' handlers fill Header fields, and Backspace handlers reset them to 0 or empty text.
    ''' </summary>
    Sub CalculatePlannedDate()
        Dim CalcBackward As Boolean
        Dim StartinDate As Date
        Dim TaskStartDate As Date
        Dim CalDate As Date
        Dim DaysEvaried As Integer
        Dim CriticalDt As System.Data.DataRow
        Dim DependantTaskPDtRows As DataRow()    'Dependant Task Detail
        Dim NewDT As DataTable
        Dim HolidayRows As DataRow()
        Dim SkipThisDt As Boolean
        Dim SkipDatecontinue As Boolean
        Dim PlannedDateOK As Boolean
        Dim ContinueHoliday As Boolean
        Dim counter As Integer
        Dim CHolidayKounter As Integer
        Dim TotalColCounter As Integer

        ' The start date comes from the header field that matches the selected radio button; in
        ' the second branch, if neither ship nor custom is selected, StartinDate keeps Date's
        ' default value.
        If rbtnOrderDt.Checked Then
            If rbtnSample.Checked Then
                StartinDate = CriticalPathS.Tables("Header").Rows(0).Item("SampleDate")
            Else
                StartinDate = CriticalPathS.Tables("Header").Rows(0).Item("OrderDate")
            End If
        Else
            If rbtnShipDt.Checked Then
                StartinDate = CriticalPathS.Tables("Header").Rows(0).Item("ShipDate")
            ElseIf rbtnCustomDt.Checked Then
                StartinDate = CriticalPathS.Tables("Header").Rows(0).Item("CustomDate")
            End If
        End If

        ' PlanDateBasedOn 1 always plans backward, and 2 plans backward unless PlanDateIsForward
        ' is set; any other value leaves CalcBackward False, so dates go forward.
        If CriticalPathS.Tables("Header").Rows(0).Item("PlanDateBasedOn") = 1 Then
            CalcBackward = True
        ElseIf CriticalPathS.Tables("Header").Rows(0).Item("PlanDateBasedOn") = 2 Then
            If CriticalPathS.Tables("Header").Rows(0).Item("PlanDateIsForward") Then
            Else
                CalcBackward = True
            End If
        End If

        NewDT = New DataTable
        NewDT.TableName = "Detail"
        ' Backward planning walks the tasks last to first, so the table is rebuilt in reverse
        ' order; Copy then Clear keeps the schema without rows, and the swapped-in table gives the
        ' loop below the reversed order.
        If CalcBackward = True Then

            NewDT = CriticalPathS.Tables("Detail").Copy
            NewDT.Clear()

            For counter = CriticalPathS.Tables("Detail").Rows.Count - 1 To 0 Step -1
                NewDT.ImportRow(CriticalPathS.Tables("Detail").Rows(counter))
            Next

            CriticalPathS.Tables.Remove("Detail")
            CriticalPathS.Tables.Add(NewDT)
            CriticalPathS.AcceptChanges()

        End If

        ' Cleared so the list shows only holidays crossed during this run.
        lsvHolidays.Items.Clear()
        ' PlannedDateOK is False only before the first row is handled, which forces that row to
        ' start from StartinDate whatever its DependantTaskID.
        PlannedDateOK = False
        For Each CriticalDt In CriticalPathS.Tables("Detail").Rows

            'Pick the Planned Date of the above criticaldt
            'for this to start
            If CriticalDt.Item("DependantTaskID") = 0 Or PlannedDateOK = False Then
                TaskStartDate = StartinDate
            Else
                ' The dependant's PlannedDate was written earlier in this loop only if that task
                ' comes before this row in the current order; otherwise it is the value left by an
                ' earlier calculation.
                DependantTaskPDtRows = CriticalPathS.Tables("Detail").Select(" TaskID = " & CriticalDt.Item("DependantTaskID").ToString)
                If DependantTaskPDtRows.Length > 0 Then
                    TaskStartDate = DependantTaskPDtRows(0).Item("PlannedDate")
                Else
                    TaskStartDate = StartinDate
                End If
            End If

            DaysEvaried = 0
            CalDate = TaskStartDate
            PlannedDateOK = True
            ' Counts working days: the current date is tested, the date steps one day in the
            ' planning direction, and the count rises only if the tested date was neither a
            ' holiday nor the off day. Example: going forward from a Monday with Days = 2, no
            ' holidays and Sunday as the off day, Monday and Tuesday are counted and CalDate ends
            ' on Wednesday. Days of 0 or less leaves CalDate at the start date.
            While DaysEvaried < CriticalDt.Item("Days")
                SkipThisDt = False

                ' The filter matches HolidayDate against the date's short-date text in the current
                ' culture, and a date counts as a holiday only when exactly one row matches.
                HolidayRows = HolidayS.Tables("Holiday").Select(" HolidayDate = '" & CalDate.ToShortDateString & "'")
                'Holiday kicks in and the planned date shifts to the next if holiday
                If HolidayRows.Length = 1 Then
                    ContinueHoliday = False
                    ' Each holiday date is added to lsvHolidays once, with its week name and
                    ' holiday name as sub-items.
                    For CHolidayKounter = 0 To lsvHolidays.Items.Count - 1
                        If lsvHolidays.Items(CHolidayKounter).Text.ToString = CDate(HolidayRows(0).Item("HolidayDate")).ToShortDateString Then
                            ContinueHoliday = True
                        End If
                    Next
                    If Not ContinueHoliday Then
                        lsvHolidays.Items.Add(CDate(HolidayRows(0).Item("HolidayDate")).ToShortDateString)
                        lsvHolidays.Items(lsvHolidays.Items.Count - 1).SubItems.Add(HolidayRows(0).Item("WeekName"))
                        lsvHolidays.Items(lsvHolidays.Items.Count - 1).SubItems.Add(HolidayRows(0).Item("HolidayName"))
                    End If

                    SkipThisDt = True
                End If

                'this will kick in if the processed day happens to be the weekday for the Vendor
                If CalDate.DayOfWeek = WeekDay Then
                    SkipThisDt = True
                End If

                If CalcBackward Then
                    CalDate = CalDate.AddDays(-1)
                Else
                    CalDate = CalDate.AddDays(1)
                End If

                If Not SkipThisDt Then
                    DaysEvaried = DaysEvaried + 1
                End If
            End While

            ' The counting loop can land on a holiday or an off day, so this loop keeps stepping
            ' in the planning direction until CalDate is neither. It runs at least once and stops
            ' on the first workable date. Example: going forward, landing on a Saturday holiday
            ' followed by a Sunday off day moves the date to Monday.
            SkipDatecontinue = True 'Hack to Get inside the Loop for Holiday
            While SkipDatecontinue 'Skip till we exhaust the holidays

                SkipDatecontinue = False

                HolidayRows = HolidayS.Tables("Holiday").Select(" HolidayDate = '" & CalDate.ToShortDateString & "'")
                'Holiday kicks in and the planned date shifts to the next if holiday
                If HolidayRows.Length = 1 Then
                    ContinueHoliday = False
                    For CHolidayKounter = 0 To lsvHolidays.Items.Count - 1
                        If lsvHolidays.Items(CHolidayKounter).Text.ToString = CDate(HolidayRows(0).Item("HolidayDate")).ToShortDateString Then
                            ContinueHoliday = True
                        End If
                    Next
                    If Not ContinueHoliday Then
                        lsvHolidays.Items.Add(CDate(HolidayRows(0).Item("HolidayDate")).ToShortDateString)
                        lsvHolidays.Items(lsvHolidays.Items.Count - 1).SubItems.Add(HolidayRows(0).Item("WeekName"))
                        lsvHolidays.Items(lsvHolidays.Items.Count - 1).SubItems.Add(HolidayRows(0).Item("HolidayName"))
                    End If

                    SkipDatecontinue = True
                End If

                If CalDate.DayOfWeek = WeekDay Then
                    SkipDatecontinue = True
                End If

                If SkipDatecontinue = True Then

                    If CalcBackward Then
                        CalDate = CalDate.AddDays(-1)
                    Else
                        CalDate = CalDate.AddDays(1)
                    End If
                End If

            End While

            ' For a new record the calculated date is also kept in FirstPlannedDate; runs on other
            ' operations update only PlannedDate.
            If OPTYPE = "New" Then
                CriticalDt.Item("FirstPlannedDate") = CalDate
            End If

            CriticalDt.Item("PlannedDate") = CalDate
            CriticalPathS.Tables("Detail").AcceptChanges()

        Next

        NewDT = New DataTable
        NewDT.TableName = "Detail"
        NewDT = CriticalPathS.Tables("Detail").Copy
        NewDT.Clear()

        ' For backward planning the rows are added back last to first, which restores the order
        ' they had before the reversal above.
        If CalcBackward Then
            For TotalColCounter = CriticalPathS.Tables("Detail").Rows.Count - 1 To 0 Step -1
                NewDT.Rows.Add(CriticalPathS.Tables("Detail").Rows(TotalColCounter).ItemArray)
            Next
            CriticalPathS.Tables.Remove("Detail")
            CriticalPathS.Tables.Add(NewDT)
        End If


    End Sub

    Private Sub rbtnCustomDt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnCustomDt.CheckedChanged
        ' The custom date inputs can be used only while the custom date option is selected.
        grpCustomDate.Enabled = rbtnCustomDt.Checked
    End Sub

    Private Sub llblRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblRefresh.LinkClicked
        RefreshList()
    End Sub

    ''' <summary>
    ''' Any exception from validation, calculation or rebinding is shown in a message box and does
    ''' not propagate.
    ''' </summary>
    Sub RefreshList()
        Try
            If ValidToCalculate() Then
                CalculatePlannedDate()
                ResetDetailBindings()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False at the first row after the first whose DependantTaskID is 0, and places the
    ''' grid cursor on that row's dependant column (5). Grid rows are 1-based, so counter equals the
    ''' row's grid row. SerialNo is renumbered 1, 2, 3 in table order as rows pass, so rows before a
    ''' failing row are already renumbered.
    ''' </summary>
    Function ValidToCalculate() As Boolean
        Dim counter As Integer = 1
        For Each critD As DataRow In CriticalPathS.Tables("Detail").Rows
            ' The first row needs no dependant because CalculatePlannedDate starts it from the
            ' header date.
            If counter > 1 Then
                If critD.Item("DependantTaskID") = 0 Then
                    MsgBox("Select a Dependant Task for this task.", MsgBoxStyle.Information, Me.Text)
                    grdDetails.Col = 5
                    grdDetails.Row = counter
                    grdDetails.Action = FPSpread.ActionConstants.ActionActiveCell
                    grdDetails.Focus()
                    Return False
                End If
            End If
            critD.Item("SerialNo") = counter
            counter = counter + 1
        Next
        Return True
    End Function

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblDelete.LinkClicked
        Try
            Dim DepRows() As DataRow
            ' ActiveRow is 1-based while table rows are 0-based, hence the minus one. Every row
            ' that depends on the deleted task has its dependant cleared first, so no row keeps a
            ' TaskID that no longer exists. Those rows then fail ValidToCalculate until a new
            ' dependant is chosen.
            DepRows = CriticalPathS.Tables("Detail").Select(" DependantTaskID = " & CriticalPathS.Tables("Detail").Rows(grdDetails.ActiveRow - 1).Item("TaskID").ToString)
            Dim DR As DataRow
            For Each DR In DepRows
                DR.Item("DependantTaskID") = 0
                DR.Item("DependantTaskName") = ""
            Next
            CriticalPathS.Tables("Detail").Rows.RemoveAt(grdDetails.ActiveRow - 1)
            ResetDetailBindings()

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

    Private Sub llblInsert_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblInsert.LinkClicked
        TaskHelp()
    End Sub

    Private Sub grdDetails_Change(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdDetails.Change
        ' Grid column 4 holds Days and column 6 holds IsTaskColorWise. Text reads the cell
        ' addressed by Col and Row, so both are set before reading, and e.row - 1 maps the 1-based
        ' grid row to the table row.
        If e.col = 4 Then
            grdDetails.Col = e.col
            grdDetails.Row = e.row
            Dim Days As Integer
            ' Text that does not parse as an integer stores 0 days.
            Integer.TryParse(Trim(grdDetails.Text), Days)
            CriticalPathS.Tables("Detail").Rows(e.row - 1).Item("Days") = Days
        ElseIf e.col = 6 Then
            grdDetails.Col = e.col
            grdDetails.Row = e.row
            CriticalPathS.Tables("Detail").Rows(e.row - 1).Item("IsTaskColorWise") = CInt(grdDetails.Text)
        End If
    End Sub

    Private Sub grdDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        ' Enter or F2 opens a lookup for the active column: column 5 picks the dependant task, and
        ' column 7 loads the user list and shows the user panel. Backspace on column 5 clears the
        ' dependant task.
        If e.keyCode = Keys.Return Or e.keyCode = Keys.F2 Then
            If grdDetails.ActiveCol = 5 Then
                DependantTaskHelp()
            ElseIf grdDetails.ActiveCol = 7 Then
                UserListOnLoad()
                pnlUsers.Visible = True
            End If
        ElseIf e.keyCode = Keys.Back Then
            If grdDetails.ActiveCol = 5 Then
                CriticalPathS.Tables("Detail").Rows(grdDetails.ActiveRow - 1).Item("DependantTaskID") = 0
                CriticalPathS.Tables("Detail").Rows(grdDetails.ActiveRow - 1).Item("DependantTaskName") = ""
                ResetDetailBindings()
            End If
        End If

    End Sub

    Private Sub lblCriticalPathNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCriticalPathNo.Click
        ' Clicking the caption passes a synthetic F2 key to the text box handler, so it opens the
        ' same lookup as pressing F2 there; each caption below follows the same pattern.
        Dim keyEvnt As New KeyEventArgs(Keys.F2)
        txtCriticalPathNo_KeyDown(sender, keyEvnt)
    End Sub

    Private Sub txtCriticalPathNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCriticalPathNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CriticalPathHelp(Trim(txtCriticalPathNo.Text))
        ElseIf e.KeyCode = Keys.Back Then
            ' Clearing the critical path number also empties the Detail table and rebinds the
            ' grid. The template Backspace below does the same, while the other Backspace handlers
            ' reset only their header field.
            CriticalPathS.Tables("Header").Rows(0).Item("CriticalPathNo") = 0
            CriticalPathS.Tables("Detail").Rows.Clear()
            ResetDetailBindings()
        End If
    End Sub

    Private Sub lblTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTemplate.Click
        Dim keyEvnt As New KeyEventArgs(Keys.F2)
        txtTemplate_KeyDown(sender, keyEvnt)
    End Sub

    Private Sub txtTemplate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTemplate.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            TrackTemplateRetrive(Trim(txtTemplate.Text))
        ElseIf e.KeyCode = Keys.Back Then
            CriticalPathS.Tables("Header").Rows(0).Item("Template") = ""
            CriticalPathS.Tables("Detail").Rows.Clear()
            ResetDetailBindings()
        End If
    End Sub

    Private Sub lblSampleno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSampleno.Click
        Dim keyEvnt As New KeyEventArgs(Keys.F2)
        txtSampleNo_KeyDown(sender, keyEvnt)
    End Sub

    Private Sub txtSampleNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampleNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SampleHelp(txtSampleNo.Text)
        ElseIf e.KeyCode = Keys.Back Then
            CriticalPathS.Tables("Header").Rows(0).Item("SampleID") = 0
        End If
    End Sub

    Private Sub lblbuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblbuyer.Click
        Dim keyEvnt As New KeyEventArgs(Keys.F2)
        txtBuyer_KeyDown(sender, keyEvnt)
    End Sub

    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            BuyerHelp(txtBuyer.Text)
        ElseIf e.KeyCode = Keys.Back Then
            CriticalPathS.Tables("Header").Rows(0).Item("BuyerID") = 0
        End If
    End Sub

    Private Sub lblcompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcompany.Click
        Dim keyEvnt As New KeyEventArgs(Keys.F2)
        txtCompany_KeyDown(sender, keyEvnt)
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CompanyHelp(txtCompany.Text)
        ElseIf e.KeyCode = Keys.Back Then
            CriticalPathS.Tables("Header").Rows(0).Item("CompanyID") = 0
        End If
    End Sub

    Private Sub lblIpono_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIpono.Click
        Dim keyEvnt As New KeyEventArgs(Keys.F2)
        txtIpono_KeyDown(sender, keyEvnt)
    End Sub

    Private Sub txtIpono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            IPOHelp(txtIpono.Text)
        ElseIf e.KeyCode = Keys.Back Then
            CriticalPathS.Tables("Header").Rows(0).Item("Ipono") = 0
        End If
    End Sub

    Private Sub lblseason_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblseason.Click
        Dim keyEvnt As New KeyEventArgs(Keys.F2)
        txtSeason_KeyDown(sender, keyEvnt)
    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SeasonHelp(txtSeason.Text)
        ElseIf e.KeyCode = Keys.Back Then
            CriticalPathS.Tables("Header").Rows(0).Item("SeasonID") = 0
        End If
    End Sub

    Private Sub lblGarment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Dim keyEvnt As New KeyEventArgs(Keys.F2)
        txtGarment_KeyDown(sender, keyEvnt)
    End Sub

    Private Sub txtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            GarmentHelp(txtGarment.Text)
        ElseIf e.KeyCode = Keys.Back Then
            CriticalPathS.Tables("Header").Rows(0).Item("GarmentID") = 0

        End If
    End Sub

    Private Sub lblStyle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStyle.Click
        Dim keyEvnt As New KeyEventArgs(Keys.F2)
        txtStyle_KeyDown(sender, keyEvnt)
    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            StyleHelp(txtStyle.Text)
        ElseIf e.KeyCode = Keys.Back Then
            CriticalPathS.Tables("Header").Rows(0).Item("Style") = ""
        End If
    End Sub


    Private Sub IPOHelp(ByVal StartingWith As String)
        ' The IPO lookup runs only when the bulk order type is selected.
        If rbtnBulk.Checked = False Then
            Exit Sub
        End If

        Dim HoldRet As clsGblSearch.IPOsOnly
        HoldRet = Nothing
        Dim sbQry As New Text.StringBuilder
        ' Each clause starts with " and " and is appended to the lookup's own query. New records
        ' look only at IPOs with TAStatus 'N', and other operations look at 'Y'. Header IDs
        ' greater than 0 narrow the search to the company, buyer, season and garment already
        ' chosen.
        If OPTYPE = "New" Then
            sbQry.Append(" and M.TAStatus = 'N'")
        Else
            sbQry.Append(" and M.TAStatus = 'Y'")
        End If
        If CriticalPathS.Tables("Header").Rows(0).Item("CompanyID") > 0 Then
            sbQry.Append(" and CompanyID = " & CriticalPathS.Tables("Header").Rows(0).Item("CompanyID").ToString)
        End If
        If CriticalPathS.Tables("Header").Rows(0).Item("BuyerID") > 0 Then
            sbQry.Append(" and B.BuyerID = " & CriticalPathS.Tables("Header").Rows(0).Item("BuyerID").ToString)
        End If
        If CriticalPathS.Tables("Header").Rows(0).Item("SeasonID") > 0 Then
            sbQry.Append(" and SeasonID = " & CriticalPathS.Tables("Header").Rows(0).Item("SeasonID").ToString)
        End If
        If CriticalPathS.Tables("Header").Rows(0).Item("GarmentID") > 0 Then
            sbQry.Append(" and GarmentID = " & CriticalPathS.Tables("Header").Rows(0).Item("GarmentID").ToString)
        End If
        If Trim(CriticalPathS.Tables("Header").Rows(0).Item("Style")).Length > 0 Then
            ' Single quotes in the style are doubled so the text stays inside the SQL literal.
            sbQry.Append(" and Style = '" + Replace(CStr(CriticalPathS.Tables("Header").Rows(0).Item("Style")), "'", "''") + "'")
        End If
        sbQry.Append(" and Assorted = 'Y' ")
        sbQry.Append(" and O.Closed = 'N' ")

        HoldRet = HelpObj.IPONOHelpOnly(StartingWith, sbQry.ToString, True, False, False, 0)
        ' When the lookup returns Ret True, the chosen IPO overwrites the header's company, buyer,
        ' style, season and garment, marks the order as bulk and clears any sample.
        If HoldRet.Ret Then
            Dim Qry As Text.StringBuilder
            Dim ws As Target.WovenServ.WovenService

            CriticalPathS.Tables("Header").Rows(0).Item("CompanyID") = HoldRet.CompanyID
            CriticalPathS.Tables("Header").Rows(0).Item("Company") = HoldRet.Company
            CriticalPathS.Tables("Header").Rows(0).Item("BuyerID") = HoldRet.BuyerId
            CriticalPathS.Tables("Header").Rows(0).Item("Buyer") = HoldRet.Buyer
            CriticalPathS.Tables("Header").Rows(0).Item("Style") = HoldRet.StyleNo
            CriticalPathS.Tables("Header").Rows(0).Item("SeasonID") = HoldRet.SeasonID
            CriticalPathS.Tables("Header").Rows(0).Item("Season") = HoldRet.Season
            CriticalPathS.Tables("Header").Rows(0).Item("GarmentID") = HoldRet.GarmentID
            CriticalPathS.Tables("Header").Rows(0).Item("Garment") = HoldRet.Garment
            CriticalPathS.Tables("Header").Rows(0).Item("OrderTypeIsBulk") = True
            CriticalPathS.Tables("Header").Rows(0).Item("Ipono") = HoldRet.IPONO
            CriticalPathS.Tables("Header").Rows(0).Item("SampleID") = 0
            CriticalPathS.Tables("Header").Rows(0).Item("SampleNo") = 0
            CriticalPathS.Tables("Header").Rows(0).Item("OrderQty") = HoldRet.TotalQty

            ' The minimum order and ship dates across the IPO's order lines become the header
            ' dates. An aggregate without GROUP BY returns one row, so Rows(0) is read directly.
            Qry = New Text.StringBuilder
            ws = New Target.WovenServ.WovenService
            Qry.Append(" select min(orderdt) as orderdt,min(shipdt) as shipdt ")
            Qry.Append(" from tblOrderDtl as D,tblOrderHdr as H ")
            Qry.Append(" where D.Ipono = H.Ipono And D.ipono = " & HoldRet.IPONO.ToString)
            Dim DS As New DataSet
            Dim str As String
            ' The service returns XML, which is loaded into an XmlDocument and turned into a
            ' DataSet by cnvtToDs.
            str = ws.FillDatasetFromQuery(Qry.ToString, Nothing).OuterXml
            Dim xmldoc As New Xml.XmlDocument
            xmldoc.LoadXml(str)
            DS = cnvtToDs(xmldoc)
            CriticalPathS.Tables("Header").Rows(0).Item("OrderDate") = DS.Tables(0).Rows(0).Item("orderdt")
            CriticalPathS.Tables("Header").Rows(0).Item("ShipDate") = DS.Tables(0).Rows(0).Item("shipdt")

            Qry = New Text.StringBuilder
            ws = New Target.WovenServ.WovenService
            Qry.Append(" select OrderNo from tblorderdtl where ipono = " & HoldRet.IPONO.ToString)
            DS = New DataSet
            str = ws.FillDatasetFromQuery(Qry.ToString, Nothing).OuterXml
            xmldoc = New Xml.XmlDocument
            xmldoc.LoadXml(str)
            DS = cnvtToDs(xmldoc)

            ' OrderNo is reset, then each order number is appended, with a comma before every one
            ' but the first; orders A1 and A2 give "A1,A2".
            CriticalPathS.Tables("Header").Rows(0).Item("OrderNo") = ""
            Dim DR As DataRow
            For Each DR In DS.Tables(0).Rows
                If CStr(CriticalPathS.Tables("Header").Rows(0).Item("OrderNo")).Length > 0 Then CriticalPathS.Tables("Header").Rows(0).Item("OrderNo") &= ","
                CriticalPathS.Tables("Header").Rows(0).Item("OrderNo") &= CStr(DR.Item("OrderNo"))
            Next

            ResetHeaderBindings()

            ' The company's off day is loaded for CalculatePlannedDate, and the order type group
            ' is disabled so the bulk choice stays fixed once an IPO is picked.
            WeekDay = GetWeekDay(CInt(CriticalPathS.Tables("Header").Rows(0).Item("CompanyID")))
            grpOrderType.Enabled = False
        End If

    End Sub

End Class
