Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The critical path screens against the server stand-in: each job through the screen's own
' handlers, read back as the screen reads it; then the rules the screens compute.
<Collection("WovenService")>
Public Class CriticalPathTests
    Implements IClassFixture(Of WovenServiceFixture), IDisposable
    Private ReadOnly Server As WovenServiceFixture
    ' The login's values that these tests set, put back for the other classes, and no lookup's pick left.
    Private ReadOnly Login As Target.clsGblSearch.UserType = Target.modCommon.gblUserDet
    Private ReadOnly UserId As Long = Target.modCommon.gblUserId
    Private ReadOnly UserName As String = Target.modCommon.gblUserName
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Target.modCommon.gblUserDet = Login
        Target.modCommon.gblUserId = UserId
        Target.modCommon.gblUserName = UserName
        Target.modHelp.HelpDT = New DataTable
    End Sub

    Private Sub Sql(ByVal statement As String)
        Server.Service().FillDatasetFromQuery(statement, Nothing)
    End Sub

    Private Function Rows(ByVal query As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(Server.Service().FillDatasetFromQuery(query, Nothing)))
        Return If(ds.Tables.Count = 0, New DataTable, ds.Tables(0))
    End Function

    Private Shared Function Ctl(Of T)(ByVal form As Form, ByVal name As String) As T
        Dim p = form.GetType().GetProperty(name, Flags)
        Return CType(If(p IsNot Nothing, p.GetValue(form), form.GetType().GetField(name, Flags).GetValue(form)), T)
    End Function

    Private Shared Function Run(ByVal target As Object, ByVal method As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(method, Flags).Invoke(target, args)
    End Function

    ' Presses a toolbar button (by its Tag) while a timer answers Yes to each message box it raises.
    Private Shared Sub Press(ByVal form As Form, ByVal tag As String)
        Dim bar = Ctl(Of ToolBar)(form, "tbrGeneral")
        Dim button = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = tag)
        Answering(Sub() Run(form, "tbrGeneral_ButtonClick", bar, New ToolBarButtonClickEventArgs(button)))
    End Sub

    Private Shared Sub Answering(ByVal action As Action)
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   For Each window In Application.OpenForms.Cast(Of Form)().ToArray()
                                       If window.Modal Then window.DialogResult = DialogResult.Yes
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
    End Sub

    Private Shared Sub SetCell(ByVal grid As AxFPSpreadADO.AxfpSpread, ByVal row As Integer, ByVal col As Integer, ByVal text As String, Optional ByVal tag As String = Nothing)
        If grid.MaxRows < row Then grid.MaxRows = row
        grid.Row = row
        grid.Col = col
        grid.Text = text
        If tag IsNot Nothing Then grid.CellTag = tag
    End Sub

    Private Shared Function Cell(ByVal grid As Object, ByVal row As Integer, ByVal col As Integer) As String
        grid.Row = row
        grid.Col = col
        Return grid.Text
    End Function

    <Fact>
    Public Sub ATemplateSavedInItsScreenShowsAgainInAReopenedOne()
        Sql("insert into tblTrackMst (TrackId, TrackName) values (101, 'Fabric booking'), (102, 'Fabric in-house')")
        Dim f As New Target.frmTrackAssignment With {.Tag = "T&A-Templates"}
        f.Show()
        Press(f, "Add")
        Ctl(Of TextBox)(f, "txtdays").Text = "T45"
        Ctl(Of TextBox)(f, "txtCPGroup").Text = "Woven"
        Dim grid = Ctl(Of AxFPSpreadADO.AxfpSpread)(f, "grdGeneral")
        Assert.True(grid.Visible)
        SetCell(grid, 1, 1, "Fabric booking", "101")
        SetCell(grid, 1, 2, "5")
        SetCell(grid, 1, 3, "", "0")
        SetCell(grid, 2, 1, "Fabric in-house", "102")
        SetCell(grid, 2, 2, "20")
        SetCell(grid, 2, 3, "Fabric booking", "101")
        SetCell(grid, 2, 4, "1")
        SetCell(grid, 2, 5, "Administrator", "1")
        Press(f, "Save")
        f.Close()

        Dim again As New Target.frmTrackAssignment With {.Tag = "T&A-Templates"}
        again.Show()
        Ctl(Of TextBox)(again, "txtdays").Text = "T45"
        again.DisplayTATemplate()
        grid = Ctl(Of AxFPSpreadADO.AxfpSpread)(again, "grdGeneral")
        Assert.Equal("Fabric booking|5||Fabric in-house|20|Fabric booking|1|Administrator",
                     String.Join("|", Cell(grid, 1, 1), Cell(grid, 1, 2), Cell(grid, 1, 3), Cell(grid, 2, 1), Cell(grid, 2, 2), Cell(grid, 2, 3), Cell(grid, 2, 4), Cell(grid, 2, 5)))
        Assert.Equal("Woven", Rows("select TemplateGroup from ViewTrackAssign where Type = 'T45'").Rows(0)(0))

        ' Unticking the task's only user and saving leaves the task with none.
        Press(again, "Edit")
        again.UserListOnLoad(2)
        Dim users = Ctl(Of CheckedListBox)(again, "ChkLstUser")
        users.SetItemChecked(users.Items.IndexOf("Administrator"), False)
        Run(again, "lblUserOk_LinkClicked", again, Nothing)
        Press(again, "Save")
        Assert.Equal("", Rows("select ifnull(UserList, '') from tblTrackAssign where Type = 'T45' and TrackID = 102").Rows(0)(0))
        Ctl(Of TextBox)(again, "txtdays").Text = "T45"
        again.DisplayTATemplate()
        Press(again, "Delete")
        Assert.Equal(0, Rows("select * from tblTrackAssign where Type = 'T45'").Rows.Count)
        again.Close()
    End Sub

    ' Picks the first row of the help list that the action opens; a message instead ("Records Not Found") is closed.
    Private Shared Sub PickingFirst(ByVal action As Action)
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   For Each window In Application.OpenForms.Cast(Of Form)().ToArray()
                                       Dim found = window.Controls.Find("lstView", True)
                                       If window.Visible AndAlso found.Length > 0 AndAlso CType(found(0), ListView).Items.Count > 0 Then
                                           timer.Stop()
                                           CType(found(0), ListView).Items(0).Selected = True
                                           GetType(Control).GetMethod("OnKeyDown", Flags).Invoke(found(0), {New KeyEventArgs(Keys.Enter)})
                                       ElseIf window.Modal AndAlso found.Length = 0 Then
                                           window.DialogResult = DialogResult.OK
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
    End Sub

    ' A critical path planned from a template for an assorted order picked in the screen's IPO
    ' lookup: the tasks' dates skip the holiday and the company's day off (Sunday), the path saves,
    ' shows again through the screen's lookup, is edited, and deletes.
    <Fact>
    Public Sub ACriticalPathIsPlannedSavedFoundAgainAndDeleted()
        Sql("insert into tblTrackMst (TrackId, TrackName) values (201, 'Lab dips'), (202, 'Fit sample')")
        Sql("insert into tblTrackAssign (TrackID, Slno, Type, Days, DependID, TaskGroup, UserList) values (201, 1, 'T30', 3, 0, 'D', '1'), (202, 2, 'T30', 4, 201, 'D', '')")
        Sql("insert into tblpayholidaymst (HoliId, HoliName, HoliDt) values (1, 'Pongal', '2026-01-07')")
        Sql("insert into tblBuyerMst (BuyerId, Buyer) values (9001, 'ACME')")
        Sql("insert into tblGarmentMst (GarmentId, Garment) values (9001, 'SHIRT')")
        Sql("insert into tblSeasonMst (SeasonId, Season) values (9001, 'SUMMER')")
        Sql("insert into tblSalesCountryMst (CountryId, CountryName) values (9001, 'UK')")
        Sql("insert into tblOrderHdr (IPONO, IPODt, CompanyId, BuyerId, UserId, F_GarmentId, F_SeasonId, StyleNo, Fabric, TotalQty, Division_Id, Sample) values (9001, '2026-01-02', 1, 9001, 1, 9001, 9001, 'ST-1', 'POPLIN', 500, 1, '')")
        Sql("insert into tblOrderDtl (OrderId, IPONO, OrderNo, OrderDt, ShipDt, Assorted) values (90011, 9001, 'PO-1', '2026-01-05', '2026-02-20', 'Y')")
        Target.modCommon.gblUserDet.strBuyerIds = "(9001)"
        Dim f As New Target.Form1
        f.Show()
        Press(f, "Add")
        PickingFirst(Sub() Run(f, "IPOHelp", ""))
        Assert.Equal("9001|PO-1|ACME|500", String.Join("|", Ctl(Of TextBox)(f, "txtIpono").Text, Ctl(Of TextBox)(f, "txtOrderNo").Text, Ctl(Of TextBox)(f, "txtBuyer").Text, Ctl(Of TextBox)(f, "txtOrderQty").Text))
        Dim cp = CType(f.GetType().GetField("CriticalPathS", Flags).GetValue(f), DataSet)
        cp.Tables("Header").Rows(0).Item("Template") = "T30"
        Ctl(Of TextBox)(f, "txtTemplate").Text = "T30"
        Run(f, "LoadTemplate", "T30")
        Press(f, "Save")

        Dim saved = Rows("select H.TANo, D.TrackID, D.PlannedDt from tblCPhdr H join tblCPdtl D on D.TANo = H.TANo where H.Ipono = 9001 order by D.TaSlno")
        Assert.Equal("201 2026-01-09|202 2026-01-14", String.Join("|", saved.Rows.Cast(Of DataRow)().Select(Function(r) r("TrackID") & " " & r("PlannedDt"))))
        Assert.Equal("201 1", Rows("select TrackID || ' ' || UserID from tblCPuserdtl").Rows(0)(0))
        Assert.Equal("Y", Rows("select TAStatus from tblOrderHdr where IPONO = 9001").Rows(0)(0))
        f.Close()

        Dim again As New Target.Form1
        again.Show()
        PickingFirst(Sub() Run(again, "CriticalPathHelp", ""))
        Assert.Equal(saved.Rows(0)("TANo").ToString, Ctl(Of TextBox)(again, "txtCriticalPathNo").Text)
        Assert.Equal("ST-1", Ctl(Of TextBox)(again, "txtStyle").Text)
        Dim grid = Ctl(Of AxFPSpread.AxvaSpread)(again, "grdDetails")
        Assert.Equal("Lab dips|Fit sample|Lab dips|Administrator", String.Join("|", Cell(grid, 1, 2), Cell(grid, 2, 2), Cell(grid, 2, 5), Cell(grid, 1, 7)))

        ' Edit: the second task takes 6 days; its planned date moves, its first planned date stays.
        Press(again, "Edit")
        grid.Row = 2 : grid.Col = 4 : grid.Text = "6"
        GridEvent(again, "grdDetails_Change", 4, 2)
        Press(again, "Save")
        Assert.Equal("2026-01-16|2026-01-14", Rows("select PlannedDt || '|' || First_PlannedDt from tblCPdtl where TrackID = 202").Rows(0)(0))

        PickingFirst(Sub() Run(again, "CriticalPathHelp", ""))
        Press(again, "Delete")
        Assert.Equal(0, Rows("select * from tblCPhdr where Ipono = 9001").Rows.Count)
        Assert.Equal("N", Rows("select TAStatus from tblOrderHdr where IPONO = 9001").Rows(0)(0))
        again.Close()
    End Sub

    ' Plans go by the base date the user last picked, also when going from ship date straight to the third option.
    <Fact>
    Public Sub ACriticalPathPlansFromTheBaseDatePickedLast()
        Dim f As New Target.Form1
        f.Show()
        Press(f, "Add")
        Ctl(Of RadioButton)(f, "rbtnShipDt").Checked = True
        Ctl(Of RadioButton)(f, "rbtnCustomDt").Checked = True
        Dim cp = CType(f.GetType().GetField("CriticalPathS", Flags).GetValue(f), DataSet)
        Assert.Equal(2, CInt(cp.Tables("Header").Rows(0).Item("PlanDateBasedOn")))
        f.Close()
    End Sub

    ' Raises a grid event of the screen through its own handler: the handler's argument type built from its values.
    Private Shared Sub GridEvent(ByVal form As Form, ByVal handler As String, ParamArray values() As Object)
        Dim method = form.GetType().GetMethod(handler, Flags)
        Dim args = Activator.CreateInstance(method.GetParameters()(1).ParameterType, values)
        Answering(Sub() method.Invoke(form, {form, args}))
    End Sub

    ' The user loads the orders that have a critical path, opens one (its pending task 25 days off),
    ' ticks the task done with its date, three days late (Days -3, as an overdue task shows), updates,
    ' and adds a work-in-progress note to it.
    <Fact>
    Public Sub ATaskIsMarkedDoneAndGetsANoteInTheUpdateScreen()
        Sql("insert into tblTrackMst (TrackId, TrackName) values (301, 'Cutting')")
        Sql("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType) values (9101, 1, 1, 'B')")
        Sql("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, GarmentId, Style, Qty) values (91011, 9101, 1, 1, 1, 'ST-9', 100)")
        Sql("insert into tblCPhdr (TANo, Type, CompanyID, BuyerID, Ipono, Style) values (501, 'B', 1, 1, 9101, 'ST-9')")
        Dim planned = Today.AddDays(25)
        Sql("insert into tblCPdtl (TANo, TaSlno, TrackID, PlannedDt, LeadDays) values (501, 1, 301, '" & planned.ToString("yyyy-MM-dd") & "', 5)")
        Sql("insert into tblCPuserdtl (TANo, TrackID, ColorID, UserID, ActualDt, Status) values (501, 301, 0, 1, '2026-03-02', 'N')")
        ' As the login leaves them.
        Target.modCommon.gblUserDet.strBuyerIds = "(1)"
        Target.modCommon.gblUserId = 1
        Target.modCommon.gblUserName = "Administrator"
        Dim f As New Target.frmCriticalPathUpdate
        f.Show()
        Run(f, "btnLoad_Click", f, EventArgs.Empty)
        Dim orders = Ctl(Of AxFPSpread.AxvaSpread)(f, "grdIPO")
        Assert.Equal("ST-9|9101", Cell(orders, 1, 1) & "|" & Cell(orders, 1, 2))
        GridEvent(f, "grdIPO_DblClick", 1, 1)
        Dim tasks = Ctl(Of AxFPSpread.AxvaSpread)(f, "grdTask")
        Assert.Equal("Cutting|25", Cell(tasks, 1, 2) & "|" & Cell(tasks, 1, 7))
        tasks.Row = 1 : tasks.Col = 6 : tasks.Text = planned.AddDays(3).ToShortDateString()
        tasks.Col = 8 : tasks.Text = "1"
        GridEvent(f, "grdTask_Change", 8, 1)
        tasks.Col = 9 : tasks.Text = "Cut in two lots"
        GridEvent(f, "grdTask_Change", 9, 1)
        Assert.Equal("-3", Cell(tasks, 1, 7))
        Answering(Sub() Run(f, "btnUpdate_Click", f, EventArgs.Empty))
        Assert.Equal("Y|" & planned.AddDays(3).ToString("yyyy-MM-dd") & "|Cut in two lots", Rows("select Status || '|' || ActualDt || '|' || Remarks from tblCPuserdtl where TANo = 501").Rows(0)(0))

        GridEvent(f, "grdTask_ButtonClicked", 5, 1, CShort(0))
        Dim notes = Ctl(Of AxFPSpread.AxvaSpread)(f, "grdWIP")
        notes.Row = notes.MaxRows : notes.Col = 4 : notes.Text = "Fabric short by 20 m"
        GridEvent(f, "grdWIP_Change", 4, notes.MaxRows)
        Run(f, "btnUpdateWIP_Click", f, EventArgs.Empty)
        Assert.Equal("Fabric short by 20 m", Rows("select WIP from tblCPhistorydtl where TANo = 501 and TrackId = 301").Rows(0)(0))
        f.Close()
    End Sub

    ' Target chat: two users join; one picks the other from the active users and sends; the
    ' other's screen reads the message on its next tick; closing takes a user off the list.
    <Fact>
    Public Sub AChatMessageReachesTheActiveUserItIsSentTo()
        Sql("insert into tblUserMst (UserId, UserCode, UserName) values (2, 'MERCH', 'Merchandiser')")
        Target.modCommon.gblUserId = 2
        Target.modCommon.gblUserName = "Merchandiser"
        Dim other As New Target.FrmAlert
        other.Show()
        Target.modCommon.gblUserId = 1
        Target.modCommon.gblUserName = "Administrator"
        Target.modCommon.gblUserDet.strUserCode = "ADMIN"
        Dim f As New Target.FrmAlert
        f.Show()
        Dim users = Ctl(Of ListView)(f, "LstVActUsers")
        Dim merch = users.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "Merchandiser")
        merch.Selected = True
        Run(f, "LstVActUsers_DoubleClick", users, EventArgs.Empty)
        Ctl(Of TextBox)(f, "txtSendmsg").Text = "Lab dips approved"
        Answering(Sub() Run(f, "Button1_Click", f, EventArgs.Empty))
        Assert.Equal("2|1|Lab dips approved", Rows("select UserId || '|' || FromUserId || '|' || Msg from tblChatMsg").Rows(0)(0))

        Target.modCommon.gblUserId = 2
        Run(other, "TimerLoad_Tick", other, EventArgs.Empty)
        Assert.Contains("ADMIN : Lab dips approved", Ctl(Of RichTextBox)(other, "RtxtReciveMsg").Text)
        other.Close()
        Assert.Equal("N", Rows("select Active from tblChatUserList where UserID = 2").Rows(0)(0))
        Target.modCommon.gblUserId = 1
        f.Close()
    End Sub

    ' An alert composed in FrmAlerts goes to the users picked, and shows in their alert list.
    <Fact>
    Public Sub AnAlertSentInTheAlertScreenReachesItsUser()
        Sql("insert into tblUserMst (UserId, UserCode, UserName) values (3, 'QA', 'Quality')")
        Target.modCommon.gblUserId = 1
        Dim f As New Target.FrmAlerts
        f.Show()
        ' An alert opened by its number (its lookup sets the Tag), then Clear: a new one can be sent.
        Ctl(Of TextBox)(f, "txtAlertNo").Tag = "9"
        Run(f, "BtnClear_Click", f, EventArgs.Empty)
        Dim sendTo = Ctl(Of TextBox)(f, "TxtTo")
        sendTo.Text = "Quality"
        sendTo.Tag = "3"
        Ctl(Of TextBox)(f, "txtSubj").Text = "Inspection"
        Ctl(Of TextBox)(f, "txtSendmsg").Text = "Final inspection on Monday"
        Ctl(Of ComboBox)(f, "CmbPriority").SelectedIndex = 0
        Answering(Sub() Run(f, "Button1_Click", f, EventArgs.Empty))
        Dim number = Rows("select AltertId from tblalertmsgDtl where UserId = 3").Rows(0)(0)
        f.Close()

        Target.modCommon.gblUserId = 3
        Dim other As New Target.FrmAlerts
        other.Show()
        Dim alerts = CType(Run(other, "GetDataset"), DataSet).Tables(0)
        Assert.Equal(number & "|Inspection|Final inspection on Monday|Administrator|1",
                     String.Join("|", alerts.Rows(0)("AltertId"), alerts.Rows(0)("AlSubj"), alerts.Rows(0)("AlMsg"), alerts.Rows(0)("AlCrBy"), alerts.Rows(0)("AlPriority")))
        other.Close()
        Target.modCommon.gblUserId = 1
    End Sub

    ' The critical path status of a company's orders for a template: the order's row and its task's
    ' planned date, in the status window the report screen opens.
    <Fact>
    Public Sub TheCriticalPathStatusShowsEachOrdersTasks()
        Sql("insert into tblTrackMst (TrackId, TrackName) values (401, 'Trims in-house')")
        Sql("insert into tblTrackAssign (TrackID, Slno, Type, Days, DependID, TemplateGroup) values (401, 1, 'T60', 10, 0, 'Knits')")
        Sql("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType) values (9201, 1, 1, 'B')")
        Sql("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, Style, Qty, ShipDt, Closed, Cancelled) values (92011, 9201, 1, 1, 'ST-20', 300, '2026-05-30', 'N', 'N')")
        Sql("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, Style, Qty, ShipDt, Closed, Cancelled) values (92012, 9201, 1, 1, 'ST-20', 200, '2026-06-30', 'N', 'N')")
        Sql("insert into tblCPhdr (TANo, Type, CompanyID, BuyerID, Ipono, Style, Qty, Template_Type) values (601, 'B', 1, 1, 9201, 'ST-20', 300, 'T60')")
        Sql("insert into tblCPdtl (TANo, TaSlno, TrackID, PlannedDt) values (601, 1, 401, '2026-04-15')")
        Sql("insert into tblCPuserdtl (TANo, TrackID, ColorID, UserID, ActualDt, Status) values (601, 401, 0, 1, '2026-04-15', 'N')")
        Target.modCommon.gblUserDet.strBuyerIds = "(1)"
        Target.modCommon.gblCompDet.Company = "TARGET GARMENTS" : Target.modCommon.gblCompDet.CompanyId = 1
        Dim f As New Target.frmCriticalPathrRPTs With {.Tag = "TRACKSTATUS"}
        f.Show()
        Ctl(Of TextBox)(f, "TxtTATemplate").Text = "T60"
        Answering(Sub() Run(f, "cmdWindows_Click", f, EventArgs.Empty))
        Dim status = Application.OpenForms.OfType(Of Target.frmTandATracking)().Single()
        Dim grid = Ctl(Of AxFPSpreadADO.AxfpSpread)(status, "GridDetail")
        Assert.Equal("9201|ST-20|300", Cell(grid, 2, 1) & "|" & Cell(grid, 2, 2) & "|" & Cell(grid, 2, 6))
        Assert.Contains("15/04/2026", Enumerable.Range(7, 3).Select(Function(c) Cell(grid, 2, c)))
        ' Moving onto the order's row lists both its shipments.
        Run(status, "GridDetail_LeaveRow", grid, New AxFPSpreadADO._DSpreadEvents_LeaveRowEvent(1, False, False, True, 2, 0, False))
        Assert.Equal(2, Ctl(Of ListView)(status, "ListView1").Items.Count)
        status.Close()
        f.Close()
    End Sub

    ' The critical path status's Template help, with a template group entered, lists that group's templates.
    <Fact>
    Public Sub TheTemplateHelpListsTheTemplatesOfTheGroupEntered()
        Sql("insert into tblTrackAssign (TrackID, Slno, Type, Days, DependID, TemplateGroup) values (401, 1, 'T61', 10, 0, 'Denim')")
        Sql("insert into tblCPhdr (TANo, Type, CompanyID, BuyerID, Ipono, Style, Template_Type) values (611, 'B', 1, 1, 9211, 'ST-21', 'T61')")
        Dim f As New Target.frmCriticalPathrRPTs With {.Tag = "TRACKSTATUS"}
        f.Show()
        Ctl(Of TextBox)(f, "txtTAGroup").Text = "Denim"
        PickingFirst(Sub() f.TrackTemplateRetrive())
        Assert.Equal("T61", Ctl(Of TextBox)(f, "TxtTATemplate").Text)
        f.Close()
    End Sub

    ' The delivery schedule on the calendar loads the open bulk orders with their ship dates, and
    ' the holidays, from its own queries, and lays the month out in weeks of seven days.
    <Fact>
    Public Sub TheCalendarScheduleLoadsTheOpenOrdersAndHolidays()
        Sql("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType) values (9301, 1, 1, 'B')")
        Sql("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, Style, ArtNo, Qty, ShipDt, Closed, Cancelled) values (93011, 9301, 1, 1, 'PO-93', 'ST-93', 'A1', 250, '2026-06-12', 'N', 'N')")
        Sql("insert into tblpayholidaymst (HoliId, HoliName, HoliDt) values (9, 'Bakrid', '2026-05-27')")
        Dim f As New Target.FrmDaySchedule
        f.Show()
        Dim orders = CType(f.GetType().GetField("DS", Flags).GetValue(f), DataSet).Tables(0).Select("ipono = '9301'")
        Assert.Equal("ST-93/A1|12/06/2026|250", orders(0)("Sty_ArtNo") & "|" & orders(0)("ShipDt") & "|" & orders(0)("OrderQty"))
        Dim holidays = CType(f.GetType().GetField("HDS", Flags).GetValue(f), DataSet).Tables(0).Select("HoliName = 'Bakrid'")
        Assert.Equal("27/05/2026", holidays(0)("HoliDt"))
        ' June 2026 starts on a Monday: the 12th, a Friday, is the second week's sixth day, marked for its order.
        Run(f, "check", 6, 2026)
        Dim calendar = Ctl(Of AxFPSpread.AxvaSpread)(f, "sp")
        Assert.Equal("12|S", Cell(calendar, 2, 6) & "|" & calendar.CellTag)
        f.Close()
    End Sub

    <Fact>
    Public Sub TheMonthWiseScheduleShowsEachBuyersQuantityInItsShipMonth()
        Sql("insert into tblBuyerMst (BuyerId, Buyer, ShCode) values (9401, 'ZARA 94', 'Z94')")
        Sql("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType) values (9401, 1, 9401, 'B')")
        Sql("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, Style, Qty, ShipQty, ShipDt, Closed, Cancelled) values (94011, 9401, 1, 9401, 'ST-94', 1200, 0, '2026-04-15', 'N', 'N')")
        Target.modCommon.gblUserDet.strBuyerIds = "(9401)"
        ' The screen writes and reads its dates as dd/MM/yyyy, as the program's users' settings do.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Dim f As New Target.frmSchedule
        f.Show()
        Run(f, "FrmSchedule_Activated", f, EventArgs.Empty)
        Ctl(Of TextBox)(f, "TxtCompany").Text = "TARGET GARMENTS" : Ctl(Of TextBox)(f, "TxtCompany").Tag = 1
        Ctl(Of DateTimePicker)(f, "dtpAssortYear").Value = New Date(2026, 1, 1)
        For Each choice In {"RadOrdered", "Rad1Half", "RadioButtonBuyer"}
            Ctl(Of RadioButton)(f, choice).Checked = True
        Next
        Dim report = Application.CommonAppDataPath & "\" & "Report.html"
        If IO.File.Exists(report) Then IO.File.Delete(report)
        Answering(Sub() Run(f, "CmdPrint_Click", f, EventArgs.Empty))
        Dim html = IO.File.ReadAllText(report)
        ' Jan to Mar empty, the 1200 in Apr-2026, May and Jun empty, then the row's total.
        Assert.Matches("ZARA 94</TD>(<TD[^>]*><Font[^>]*>&nbsp;</TD>){3}<TD[^>]*><Font[^>]*>1200</TD>(<TD[^>]*><Font[^>]*>&nbsp;</TD>){2}<TD[^>]*><Font[^>]*>1200</TD>", html)
        ' Factory wise: the order counts for the unit of its work order.
        Sql("insert into tblWoHdr (WoNo, OrderId, Ipono, UnitId, WoQty) values (9401, 94011, 9401, 1, 1200)")
        Ctl(Of RadioButton)(f, "RadioButtonFactory").Checked = True
        Answering(Sub() Run(f, "CmdPrint_Click", f, EventArgs.Empty))
        Assert.Matches("MAIN UNIT</TD>(<TD[^>]*><Font[^>]*>&nbsp;</TD>){3}<TD[^>]*><Font[^>]*>1200</TD>", IO.File.ReadAllText(report))
        ' A custom range over the same month of two years, still set when the user comes back to the screen.
        Ctl(Of RadioButton)(f, "RadCustom").Checked = True
        Ctl(Of DateTimePicker)(f, "DtpCustomFrom").Value = New Date(2025, 4, 1)
        Ctl(Of DateTimePicker)(f, "DtpCustomTo").Value = New Date(2026, 4, 30)
        Run(f, "FrmSchedule_Activated", f, EventArgs.Empty)
        Answering(Sub() Run(f, "CmdPrint_Click", f, EventArgs.Empty))
        Assert.Matches("(?s)>Apr-2025</TD>.*MAIN UNIT</TD>(<TD[^>]*><Font[^>]*>&nbsp;</TD>){12}<TD[^>]*><Font[^>]*>1200</TD>", IO.File.ReadAllText(report))
        For Each window In Application.OpenForms.OfType(Of Target.frmReports)().ToArray()
            window.Close()
        Next
        f.Close()
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ' The status chosen heads the schedule and picks its orders and figures over the whole range,
    ' month wise over a fiscal year that runs into the next calendar year, and day wise.
    <Fact>
    Public Sub TheScheduleShowsTheChosenStatusOverTheWholeRange()
        Sql("insert into tblBuyerMst (BuyerId, Buyer, ShCode) values (9402, 'NEXT 94', 'N94'), (9403, 'GAP 94', 'G94')")
        Sql("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType) values (9402, 1, 9402, 'B'), (9403, 1, 9403, 'B')")
        Sql("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, Style, Qty, ShipQty, ShipDt, Closed, Cancelled) values (94021, 9402, 1, 9402, 'ST-95', 1000, 400, '2027-02-10', 'N', 'N'), (94031, 9403, 1, 9403, 'ST-96', 500, 500, '2026-05-10', 'N', 'N')")
        Target.modCommon.gblUserDet.strBuyerIds = "(9402, 9403)"
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Dim f As New Target.frmSchedule
        f.Show()
        Run(f, "FrmSchedule_Activated", f, EventArgs.Empty)
        Ctl(Of TextBox)(f, "TxtCompany").Tag = 1
        Ctl(Of DateTimePicker)(f, "dtpAssortYear").Value = New Date(2026, 1, 1)
        Ctl(Of RadioButton)(f, "RadtoDelivered").Checked = True
        Ctl(Of RadioButton)(f, "RadFiscialYear").Checked = True
        Dim report = Application.CommonAppDataPath & "\" & "Report.html"
        Answering(Sub() Run(f, "CmdPrint_Click", f, EventArgs.Empty))
        Dim html = IO.File.ReadAllText(report)
        ' Apr-2026 to Jan-2027 empty, the 600 still to deliver in Feb-2027; the shipped order has no row.
        Assert.Contains("To be Delivered Between", html)
        Assert.Matches("NEXT 94</TD>(<TD[^>]*><Font[^>]*>&nbsp;</TD>){10}<TD[^>]*><Font[^>]*>600</TD>", html)
        Assert.DoesNotContain("GAP 94", html)
        Ctl(Of ComboBox)(f, "CmbMonthAndDay").SelectedIndex = 1
        Ctl(Of RadioButton)(f, "RadOrdered").Checked = True
        Answering(Sub() Run(f, "CmdPrint_Click", f, EventArgs.Empty))
        html = IO.File.ReadAllText(report)
        Assert.Contains("Actual Ordered Between", html)
        Assert.Matches("GAP 94</TD>(<TD[^>]*><Font[^>]*>&nbsp;</TD>){4}<TD[^>]*><Font[^>]*>500</TD>", html)
        For Each window In Application.OpenForms.OfType(Of Target.frmReports)().ToArray()
            window.Close()
        Next
        f.Close()
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ' A range within one month still ends, and shows that month and the next.
    <Fact>
    Public Sub AScheduleEndingInItsStartMonthStillEnds()
        Sql("insert into tblBuyerMst (BuyerId, Buyer, ShCode) values (9404, 'H&M 94', 'H94')")
        Sql("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType) values (9404, 1, 9404, 'B')")
        Sql("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, Style, Qty, ShipQty, ShipDt, Closed, Cancelled) values (94041, 9404, 1, 9404, 'ST-97', 300, 100, '2026-06-20', 'N', 'N')")
        ' No screen keeps projections, so their table is made here for the actual against projection report.
        Sql("create table if not exists tblProjectionDtl (CompanyId int, BuyerId int, nQty float, mnth int, Yrs int)")
        Sql("insert into tblProjectionDtl values (1, 9404, 250, 6, 2026)")
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Dim f As New Target.frmSchedule
        f.Show()
        Run(f, "FrmSchedule_Activated", f, EventArgs.Empty)
        Ctl(Of DateTimePicker)(f, "dtpAssortYear").Value = New Date(2026, 1, 1)
        Dim worker As New Threading.Thread(Sub()
                                               Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                                               f.Win_ActualDay("01/06/2026", "30/06/2026", "")
                                               f.Win_Actual("01/6/2026", "30/06/2026", "")
                                               f.Win_ActVsProjection("01/06/2026", "30/06/2026", "")
                                           End Sub) With {.IsBackground = True}
        worker.Start()
        Assert.True(worker.Join(30000), "the schedule never stops adding months")
        Assert.Matches("H&M 94</TD><TD[^>]*><Font[^>]*>250</TD><TD[^>]*><Font[^>]*>200</TD>(<TD[^>]*><Font[^>]*>&nbsp;</TD>){2}<TD[^>]*><Font[^>]*>250</TD><TD[^>]*><Font[^>]*>200</TD></TR>", IO.File.ReadAllText(Application.CommonAppDataPath & "\" & "Report.html"))
        ' With no projection in the period the orders still show, against an empty plan.
        Sql("delete from tblProjectionDtl")
        Answering(Sub() f.Win_ActVsProjection("01/06/2026", "30/06/2026", ""))
        Assert.Matches("H&M 94</TD><TD[^>]*><Font[^>]*>&nbsp;</TD><TD[^>]*><Font[^>]*>200</TD>", IO.File.ReadAllText(Application.CommonAppDataPath & "\" & "Report.html"))
        f.Close()
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    <Fact>
    Public Sub ATAScheduleIsSavedShownAgainAndDeleted()
        Sql("insert into tblTrackMst (TrackId, TrackName) values (601, 'Trims in-house'), (602, 'Cutting start')")
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        ' The screen keeps a copy of what it saves in c:\tbltahdr.xml, on the drive the program's machines have;
        ' under mono that path is the folder c: of the current one.
        IO.Directory.CreateDirectory(IO.Path.Combine(Environment.CurrentDirectory, "c:"))
        Dim f As New Target.frmShedTA
        f.Show()
        Press(f, "Add")
        For Each box In {"txtBuyer", "txtSeason", "txtCountry", "txtGarDesc", "txtCompany"}
            Ctl(Of TextBox)(f, box).Tag = 1
        Next
        Ctl(Of TextBox)(f, "txtStyle").Text = "ST-6"
        Ctl(Of RadioButton)(f, "OptOthers").Checked = True
        Dim grid = Ctl(Of AxFPSpread.AxvaSpread)(f, "grdUser")
        grid.MaxRows = 2
        grid.Row = 1 : grid.Col = 2 : grid.Text = "Trims in-house" : grid.CellTag = "601"
        grid.Col = 3 : grid.Text = "12/03/2026" : grid.Col = 4 : grid.Text = "5"
        grid.Col = 6 : grid.CellTag = "1," : grid.Col = 13 : grid.Text = "2,"
        grid.Row = 2 : grid.Col = 2 : grid.Text = "Cutting start" : grid.CellTag = "602"
        grid.Col = 3 : grid.Text = "20/03/2026" : grid.Col = 5 : grid.CellTag = "601"
        ' The snooze, cancel and completed check boxes (columns 11, 12, 14) unticked, as the designer's grid holds them.
        For Each row In {1, 2}
            For Each col In {11, 12, 14}
                grid.Row = row : grid.Col = col : grid.Value = "0"
            Next
        Next
        Press(f, "Save")
        Dim no = Rows("select TANo from tblTAhdr where Style = 'ST-6'").Rows(0)(0).ToString
        f.Close()

        ' Read back as Display reads it (its own grid cannot show it here: the Spread stand-in does not
        ' keep the grid's design-time check box columns that Display reads).
        Dim key As New Target.WovenServ.SqlParameter With {.ParameterName = "@TANO", .DbType = Target.WovenServ.DbType.Int32, .Value = CInt(no)}
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(Server.Service().FillDatasetFromProcedure("sgetSheduleTA", {key})))
        Assert.Equal("ST-6|Trims in-house|5|Cutting start|Trims in-house|Administrator|2",
                     String.Join("|", ds.Tables("Table").Rows(0)("Style"), ds.Tables("Table1").Rows(0)("TrackName"), ds.Tables("Table1").Rows(0)("Days"),
                                 ds.Tables("Table1").Rows(1)("TrackName"), ds.Tables("Table1").Rows(1)("Depend"), ds.Tables("Table2").Rows(0)("UserName"), ds.Tables("Table2").Rows(0)("Days")))
        Assert.Equal("2026-03-20", Rows("select PlannedDt from tbltadtl where TANo = " & no & " and TrackId = 602").Rows(0)(0))

        Dim again As New Target.frmShedTA
        again.Show()
        Ctl(Of TextBox)(again, "txtSampNo").Text = no
        Press(again, "Delete")
        Assert.Equal(0, Rows("select * from tblTAhdr where TANo = " & no).Rows.Count)
        again.Close()
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    <Fact>
    Public Sub ATaskIsPlannedFromTheDateOfTheTaskItDependsOn()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Dim f As New Target.frmShedTA
        f.Show()
        Dim grid = Ctl(Of AxFPSpread.AxvaSpread)(f, "grdUser")
        grid.MaxRows = 2
        grid.Row = 1 : grid.Col = 2 : grid.CellTag = "601" : grid.Col = 3 : grid.Text = "20/03/2026" : grid.Col = 4 : grid.Text = "5"
        grid.Row = 2 : grid.Col = 2 : grid.CellTag = "602" : grid.Col = 3 : grid.Text = "01/01/2026" : grid.Col = 4 : grid.Text = "3"
        grid.Col = 5 : grid.CellTag = "601"
        ' As Display does once a schedule is in the grid: the task 3 days before its prerequisite, which stays.
        Run(f, "LoadTempTable")
        Run(f, "Evaluate")
        grid.Col = 3
        grid.Row = 1 : Dim first = grid.Text
        grid.Row = 2
        Assert.Equal("20/03/2026|17/03/2026", first & "|" & grid.Text)
        f.Close()
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    <Fact>
    Public Sub AUserMarksATaskOfTheScheduleDoneInTheUpdateScreen()
        Sql("insert into tblTrackMst (TrackId, TrackName) values (701, 'Sewing start')")
        Sql("insert into tblTAhdr (TANo, TADt, CompanyId, BuyerId, Style, Type, RefDt, UserId) values (701, '2026-03-01', 1, 1, 'ST-7', 'O', '2026-03-01', 1)")
        Sql("insert into tbltadtl (TANo, TASlNo, TrackId, PlannedDt, LeadDays) values (701, 1, 701, '2026-03-10', 9)")
        Sql("insert into tblTAUserDtl (TANo, TASlNo, SlNo, UserId, ActualDt, Status) values (701, 1, 1, 1, '2026-03-01', '')")
        Sql("insert into tblTAhdr (TANo, TADt, CompanyId, BuyerId, Style, Type, RefDt, UserId) values (702, '2026-03-01', 1, 1, 'ST-8', 'O', '2026-03-01', 1)")
        Sql("insert into tbltadtl (TANo, TASlNo, TrackId, PlannedDt, LeadDays) values (702, 1, 701, '2026-03-10', 9)")
        Sql("insert into tblTAUserDtl (TANo, TASlNo, SlNo, UserId, ActualDt, Status) values (702, 1, 1, 2, '2026-03-01', '')")
        Target.modCommon.gblUserDet.intUserId = 1
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Dim f As New Target.frmUpdateTA
        f.Show()
        ' Another user's task, shown first, leaves the user's own task open to update.
        Ctl(Of TextBox)(f, "txtSampNo").Text = "702"
        Answering(Sub() f.Display())
        Ctl(Of TextBox)(f, "txtSampNo").Text = "701"
        Answering(Sub() f.Display())
        Dim grid = Ctl(Of AxFPSpread.AxvaSpread)(f, "grduser")
        Assert.Equal("Sewing start|Administrator", Cell(grid, 1, 1) & "|" & Cell(grid, 1, 6))
        Assert.False(grid.Lock)
        grid.Row = 1 : grid.Col = 3 : grid.Text = "12/03/2026"
        grid.Col = 5 : grid.Text = "1"
        grid.Col = 7 : grid.Text = "Line 4 started"
        Press(f, "Save")
        Assert.Equal("Y|2026-03-12|Line 4 started", Rows("select Status || '|' || ActualDt || '|' || Remarks from tblTAUserDtl where TANo = 701").Rows(0)(0))
        f.Close()
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ' New production entry no (IPO, order, work order and process all numbered no) laid out by the
    ' screen's Execute, with the day's issue entered: M 100, L 50, colour total 150, 20 of 25 present.
    Private Function LaidOutProduction(ByVal no As Integer) As Form
        Sql("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, StyleNo) values (" & no & ", 1, 1, 'ST-" & no & "')")
        Sql("insert into tblOrderDtl (OrderId, IPONO, BuyerId, OrderNo, ArtNo) values (" & no & ", " & no & ", 1, 'PO-PE', 'ART-PE')")
        Sql("insert into tblWoHdr (WoNo, OrderId, Ipono, WoDt, UnitId) values (" & no & ", " & no & ", " & no & ", '2026-01-10', 1)")
        Sql("insert into tblWoDtl (WoNo, OrderId, ColorSlNo, SizeSlNo, Color, ASize, WoQty) values (" & no & ", " & no & ", 1, 1, 'Blue', 'M', 300), (" & no & ", " & no & ", 1, 2, 'Blue', 'L', 300)")
        Sql("insert into tblProdProcessMst (ProdProcessId, ProdName, Type) values (" & no & ", 'Cutting', 'C')")
        Target.modCommon.gDate = CStr(Today)
        Dim f As New Target.formStyleProdEntry
        f.Show()
        Press(f, "Add")
        Ctl(Of TextBox)(f, "TxtProcess").Tag = no
        Ctl(Of TextBox)(f, "TxtStyleh").Text = "ST-" & no
        Ctl(Of TextBox)(f, "txtProdUnit").Text = "MAIN UNIT"
        Ctl(Of TextBox)(f, "txtProdUnit").Tag = 1
        Answering(Sub() Run(f, "BtnExecute_Click", f, EventArgs.Empty))
        Dim grid = Ctl(Of AxFPSpread.AxvaSpread)(f, "grdDetails")
        Assert.Equal(no & "|300|300", String.Join("|", Cell(grid, 1, 1), Cell(grid, 1, 5), Cell(grid, 1, 6)))
        ' The issue row: M, L and the colour's total (column 8).
        grid.Row = 2 : grid.Col = 5 : grid.Text = "100"
        grid.Col = 6 : grid.Text = "50"
        grid.Col = 8 : grid.Text = "150"
        Ctl(Of TextBox)(f, "TxtPresent").Text = "20"
        Ctl(Of TextBox)(f, "Txtabsent").Text = "25"
        Return f
    End Function

    ' A day's production entry: New lays out the style's work order at the unit, the day's sizes
    ' are entered and saved under the number the screen shows, its lookup shows the entry again, and it deletes.
    <Fact>
    Public Sub ADaysProductionIsSavedFoundAgainAndDeleted()
        ' The screen reads its picker's date as the program's users write it, day first.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Dim f = LaidOutProduction(9501)
        ' The entry's number shows in its box while "Saved!" is up, before the screen clears.
        Dim box = Ctl(Of TextBox)(f, "txtProdNo"), shown = ""
        AddHandler box.TextChanged, Sub() If box.Text <> "" Then shown = box.Text
        Press(f, "Save")
        Assert.Equal(Rows("select ProdNo from tblDlyProdHdr where ProdProcessId = 9501").Rows(0)(0).ToString, shown)
        Assert.Equal("M 100|L 50", String.Join("|", Rows("select S.ASize || ' ' || S.nQty from tblDlyProdSizeDtl S join tblDlyProdHdr H on H.ProdNo = S.ProdNo where H.ProdProcessId = 9501 order by S.SizeSlNo").Rows.Cast(Of DataRow)().Select(Function(r) r(0))))
        f.Close()

        Dim again As New Target.formStyleProdEntry
        again.Show()
        Ctl(Of TextBox)(again, "TxtProcess").Tag = 9501
        PickingFirst(Sub() Run(again, "MultiProdHelp"))
        Dim grid = Ctl(Of AxFPSpread.AxvaSpread)(again, "grdDetails")
        Assert.Equal("9501|100|50|150|20", String.Join("|", Cell(grid, 1, 1), Cell(grid, 2, 5), Cell(grid, 2, 6), Cell(grid, 2, 8), Ctl(Of TextBox)(again, "TxtPresent").Text))

        Press(again, "Delete")
        Assert.Equal(0, Rows("select * from tblDlyProdHdr where ProdProcessId = 9501").Rows.Count)
        again.Close()
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ' A production entry is refused for a day after today, for more present than the total
    ' headcount, and (Regular) for a colour total above the colour's pending quantity; it saves
    ' once all three are right.
    <Fact>
    Public Sub AProductionEntryIsRefusedForAFutureDayMorePresentThanTotalOrMoreThanPending()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Dim f = LaidOutProduction(9502)
        Dim saved = Function() Rows("select * from tblDlyProdHdr where ProdProcessId = 9502").Rows.Count
        Dim picker = Ctl(Of DateTimePicker)(f, "dtpProdDt")
        picker.Value = Today.AddDays(1)
        Press(f, "Save")
        Assert.Equal(0, saved())
        picker.Value = Today
        Ctl(Of TextBox)(f, "TxtPresent").Text = "30"
        Press(f, "Save")
        Assert.Equal(0, saved())
        Ctl(Of TextBox)(f, "TxtPresent").Text = "20"
        Ctl(Of RadioButton)(f, "optRegular").Checked = True
        Dim grid = Ctl(Of AxFPSpread.AxvaSpread)(f, "grdDetails")
        grid.Row = 2 : grid.Col = 8 : grid.Text = "700"
        Press(f, "Save")
        Assert.Equal(0, saved())
        grid.Row = 2 : grid.Col = 8 : grid.Text = "150"
        Press(f, "Save")
        Assert.Equal(1, saved())
        f.Close()
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

End Class
