Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The marketing costing screens run as the program joins them, against the server stand-in: the
' toolbar buttons and the screens' own methods, the dialogs they open answered as a user would.
<Collection("WovenService")>
Public Class CostingTests
    Implements IClassFixture(Of WovenServiceFixture)
    Private ReadOnly Server As WovenServiceFixture
    Private Shared Seeded As Boolean

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
        If Seeded Then Return
        Seeded = True
        For Each query In {"insert into tblBuyerMst (BuyerId, Buyer) values (501, 'NORDIC WEAR')",
                         "insert into tblUOMMst (UOMId, UOMCode, UOMDesc) values (501, 'DZN', 'Dozen')",
                         "insert into tblSeasonMst (SeasonId, Season) values (501, 'SUMMER 27')",
                         "insert into tblDivMst (DivId, Division) values (501, 'MENS')",
                         "insert into tblGarmentMst (GarmentId, Garment) values (501, 'SHIRT')",
                         "insert into tblFabricMst (FabId, ItemCode) values (501, 'POPLIN 40S')",
                         "insert into tblTrimMst (TrimId, ItemCode, ItemDesc, UOMId, RateUOMId, Rate, Currency, Active, ItemType, CatId) values (501, 'BTN18', 'BUTTON 18L', 501, 501, 0.1, 'USD', 'Y', 'BUTTON', 501)",
                         "insert into tblCatMst (CatId, CatDesc) values (501, 'ACCESSORIES')",
                         "insert into tblSalesCountryMst (CountryId, CountryName) values (501, 'NORWAY')"}
            server.Service().ExecuteQuery(query)
        Next
        Target.gblCompDet.CompanyId = 1
        Target.gblCompId = 1
        Target.gblCompDet.Company = "TARGET GARMENTS"
        Target.gblUserId = 1
        Target.gblUserName = "ADMIN"
        Target.gblUserDet.intUserId = 1
        Target.gblUserDet.strBuyerIds = "(501)"
    End Sub

    ' What the dialogs said; each is answered with the first of its buttons named in answers (or
    ' by a "question=>button" answer), and an input box gets the text "test".
    Private ReadOnly Said As New List(Of String)
    Private Report As CrystalDecisions.CrystalReports.Engine.ReportDocument

    Private Function Answering(ByVal run As Action, ByVal ParamArray answers() As String) As List(Of String)
        Said.Clear()
        Report = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' The processing window comes and goes on a thread of its own: the open
                                   ' windows are taken as they stand, and that one is closed on its thread
                                   ' (its thread aborted inside mono's window system would hang the next call).
                                   Dim windows As New List(Of Form)
                                   Try
                                       For Each window As Form In Application.OpenForms
                                           windows.Add(window)
                                       Next
                                   Catch ex As InvalidOperationException
                                       Return
                                   End Try
                                   For Each window In windows
                                       If TypeOf window Is Target.PleaseWait AndAlso window.IsHandleCreated Then window.BeginInvoke(New MethodInvoker(AddressOf window.Close))
                                       If TypeOf window Is Target.PleaseWait OrElse Not window.Visible OrElse Not (window.Modal OrElse window.GetType().Name.Contains("MessageBox")) Then Continue For
                                       Dim texts As New List(Of String), buttons As New List(Of Button)
                                       For Each c As Control In window.Controls
                                           If TypeOf c Is Button Then buttons.Add(c) Else texts.Add(c.Text)
                                           If TypeOf c Is TextBox Then c.Text = "test"
                                       Next
                                       ' The message box draws its text itself.
                                       Dim message = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If message IsNot Nothing Then texts.Add(message.GetValue(window))
                                       Said.Add(String.Join(" ", texts).Trim())
                                       If TypeOf window Is Target.frmHelp Then
                                           ' A help list: the first row picked with Enter.
                                           Dim list = CType(window.Controls.Find("lstView", True)(0), ListView)
                                           list.Items(0).Selected = True
                                           GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {New KeyEventArgs(Keys.Enter)})
                                           Exit For
                                       End If
                                       If TypeOf window Is Target.frmCryReport Then
                                           Report = CType(window.Controls(0), CrystalDecisions.Windows.Forms.CrystalReportViewer).ReportSource
                                           window.Close()
                                           Exit For
                                       End If
                                       ' "question=>button" answers a message holding the question; a plain name any other.
                                       Dim last As String = Said(Said.Count - 1), choice As String = Nothing
                                       For Each answer In answers
                                           Dim rule = Split(answer, "=>")
                                           If rule.Length = 2 AndAlso last.Contains(rule(0)) Then choice = rule(1) : Exit For
                                       Next
                                       If buttons.Count = 0 Then Continue For
                                       Dim pick = buttons.Find(Function(b) b.Text.Replace("&", "") = choice OrElse (choice Is Nothing AndAlso Array.IndexOf(answers, b.Text.Replace("&", "")) >= 0))
                                       If pick Is Nothing Then pick = buttons(0)
                                       pick.PerformClick()
                                       Exit For
                                   Next
                               End Sub
        timer.Start()
        Try
            run()
        Finally
            timer.Dispose()
        End Try
        Return Said
    End Function

    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Click(ByVal form As Form, ByVal button As String)
        Dim bar = Find(Of ToolBar)(form, "tbrGeneral")
        For Each b As ToolBarButton In bar.Buttons
            If CStr(b.Tag) = button Then
                GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(b)})
                Return
            End If
        Next
        Throw New ArgumentException(button)
    End Sub

    Private Shared Function Rows(ByVal service As Target.WovenServ.WovenService, ByVal sql As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(service.ExecuteQuery(sql)))
        Return If(ds.Tables.Count = 0, New DataTable, ds.Tables(0))
    End Function

    Private Shared Sub SetTag(ByVal form As Form, ByVal name As String, ByVal text As String, ByVal tag As Object)
        Dim box = Find(Of TextBox)(form, name)
        box.Text = text
        box.Tag = tag
    End Sub

    ' A costing sheet as the user fills it in after New: the header, a fabric, a trim and a process
    ' row, and the markup.
    Private Shared Sub FillIn(ByVal f As Form, ByVal style As String)
        Click(f, "Add")
        SetTag(f, "txtBuyer", "NORDIC WEAR", 501)
        SetTag(f, "txtUOM", "Dozen", 501)
        SetTag(f, "txtMerch", "ADMIN", 1)
        SetTag(f, "txtCompany", "TARGET GARMENTS", 1)
        SetTag(f, "txtSeason", "SUMMER 27", 501)
        SetTag(f, "txtDivision", "MENS", 501)
        SetTag(f, "txtGarment", "SHIRT", 501)
        SetTag(f, "txtStyle", style, Nothing)
        SetTag(f, "txtCostSize", "M", Nothing)
        SetTag(f, "txtCurrency", "USD", Nothing)
        SetTag(f, "txtQty", "1200", Nothing)
        SetTag(f, "txtFabric", "POPLIN", Nothing)
        With Find(Of AxFPSpread.AxvaSpread)(f, "GrdFabric")
            .Row = 1
            .Col = 1 : .Text = "1"
            .Col = 2 : .Text = "POPLIN 40S" : .CellTag = "501"
            .Col = 5 : .Text = "2.5"
            .Col = 6 : .Text = "Dozen" : .CellTag = "501"
            .Col = 7 : .Text = "3"
            .Col = 8 : .Text = "Dozen" : .CellTag = "501"
            .Col = 9 : .Text = "USD"
            .Col = 10 : .Text = "7.5"
            .Col = 11 : .Value = 1
            .Col = 12 : .Text = "Group1"
            .Col = 13 : .Text = "Local"
        End With
        With Find(Of AxFPSpread.AxvaSpread)(f, "GrdTrims")
            .Row = 1
            .Col = 1 : .Text = "1"
            .Col = 2 : .Text = "BUTTON 18L" : .CellTag = "501"
            .Col = 3 : .Text = "12"
            .Col = 4 : .Text = "Dozen" : .CellTag = "501"
            .Col = 5 : .Text = "0.1"
            .Col = 6 : .Text = "Dozen" : .CellTag = "501"
            .Col = 7 : .Text = "USD"
            .Col = 8 : .Text = "1.2"
            .Col = 9 : .Text = "Local"
        End With
        With Find(Of AxFPSpread.AxvaSpread)(f, "GrdProcess")
            .Row = 1
            .Col = 1 : .Text = "1"
            .Col = 2 : .Text = "WASHING"
            .Col = 3 : .Text = "USD"
            .Col = 4 : .Text = "2"
        End With
        With Find(Of AxFPSpread.AxvaSpread)(f, "GrdMisc")
            .Row = 9 : .Col = 2 : .Text = "10"
        End With
    End Sub

    ' Pre costing: New, the sheet filled in with a second fabric like the first, its main-fabric box
    ' left unticked, Save; the costing is found again by its number through the screen's help and reads
    ' back in a new screen, and Delete removes it.
    <Fact>
    Public Sub APreCostingIsSavedReadBackAndDeleted()
        Dim f As New Target.FrmPreCosting With {.Tag = "precost"}
        f.Show()
        FillIn(f, "ST-900")
        With Find(Of AxFPSpread.AxvaSpread)(f, "GrdFabric")
            For col = 1 To 13
                .Row = 1 : .Col = col
                Dim text = .Text, tag = .CellTag
                .Row = 2
                If col <> 11 Then .Text = text : .CellTag = tag
            Next
        End With
        Dim said = Answering(Sub() Click(f, "Save"), "No", "OK")
        Dim service = Server.Service()
        Dim saved = Rows(service, "select CostNo, CostSno, Style, BuyerId, CostDt from tblPreCostHdr where Style = 'ST-900'")
        Assert.True(saved.Rows.Count = 1, String.Join(" | ", said))
        Assert.Contains("Record Added", said)
        Assert.Equal(Today.ToString("yyyy-MM-dd"), saved.Rows(0)("CostDt"))
        Dim costNo = CInt(saved.Rows(0)("CostNo"))
        Dim fabric = Rows(service, "select FabId, Cons, Cost_Dzn, GroupList, MainFabric from tblPreCostFabricDtl where CostNo = " & costNo & " order by Slno")
        Assert.Equal("501|2.5|7.5|Group1|Y", String.Join("|", fabric.Rows(0).ItemArray))
        Assert.Equal("N", fabric.Rows(1)("MainFabric"))
        f.Close()

        Dim again As New Target.FrmPreCosting With {.Tag = "precost"}
        again.Show()
        Find(Of TextBox)(again, "txtCostNo").Text = saved.Rows(0)("CostSno")
        Answering(Sub() Click(again, "Help"), "OK")
        Assert.Equal(costNo, CInt(Find(Of TextBox)(again, "txtCostNo").Tag))
        Assert.Equal("ST-900|NORDIC WEAR|SUMMER 27|SHIRT", Find(Of TextBox)(again, "txtStyle").Text & "|" & Find(Of TextBox)(again, "txtBuyer").Text & "|" & Find(Of TextBox)(again, "txtSeason").Text & "|" & Find(Of TextBox)(again, "txtGarment").Text)
        With Find(Of AxFPSpread.AxvaSpread)(again, "GrdFabric")
            .Row = 1 : .Col = 2
            Assert.Equal("501", CStr(.CellTag))
        End With

        said = Answering(Sub() Click(again, "Delete"), "Yes", "OK")
        Assert.Contains("Record Deleted", said)
        Assert.Equal(0, Rows(service, "select CostNo from tblPreCostHdr where CostNo = " & costNo).Rows.Count)
        again.Close()
    End Sub

    Private Function SaveCosting(ByVal tag As String, ByVal style As String) As Target.FrmPreCosting
        Dim f As New Target.FrmPreCosting With {.Tag = tag}
        f.Show()
        FillIn(f, style)
        Answering(Sub() Click(f, "Save"), "No", "OK")
        f.Close()
        Dim again As New Target.FrmPreCosting With {.Tag = tag}
        again.Show()
        again.EditRetrive(CInt(Rows(Server.Service(), "select CostNo from tblPreCostHdr where Style = '" & style & "'").Rows(0)(0)))
        Return again
    End Function

    ' Print: the sheet saved and printed goes to the report window with the group's main fabric
    ' and who made it.
    <Fact>
    Public Sub APreCostingPrintsItsSheet()
        Dim f As New Target.FrmPreCosting With {.Tag = "precost"}
        f.Show()
        FillIn(f, "ST-901")
        Answering(Sub() Click(f, "Save"), "Print?=>Yes", "No", "OK")
        Assert.True(Report IsNot Nothing, String.Join(" | ", Said))
        Assert.EndsWith("POPLIN 40S", Report.Parameters().Find(Function(p) p.Key = "Group1").Value)
        Assert.StartsWith("Administrator", Report.Parameters().Find(Function(p) p.Key = "CreatedBy").Value)
        ' The sheet's rows, from the file the print writes for it.
        Assert.Contains(Report.Tables(), Function(t) t.Columns.Contains("Style") AndAlso t.Rows.Count = 1 AndAlso CStr(t.Rows(0)("Style")) = "ST-901")
        f.Close()
    End Sub

    ' An approval list (PreCosting or FactoryCosting Approval) shows the costing of the style, and a
    ' double click opens its sheet for the approver.
    Private Function OpenFromApprovalList(ByVal app As Form, ByVal style As String) As Target.FrmPreCosting
        app.Show()
        Answering(Sub() app.GetType().GetMethod("CostStatus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing), "OK")
        Dim grid As Object = app.Controls.Find("GrdDetails", True)(0)
        Dim styles As New List(Of String)
        For r = 1 To grid.MaxRows
            grid.Row = r : grid.Col = 4
            styles.Add(grid.Text)
        Next
        Assert.Contains(style, styles)
        grid.SetActiveCell(4, styles.IndexOf(style) + 1)
        app.GetType().GetMethod("GrdDetails_DblClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, {grid, New AxFPUSpreadADO._DSpreadEvents_DblClickEvent(4, styles.IndexOf(style) + 1)})
        Dim sheet = Application.OpenForms.OfType(Of Target.FrmPreCosting)().Last()
        Assert.Equal(style, Find(Of TextBox)(sheet, "txtStyle").Text)
        Return sheet
    End Function

    ' PreCosting Approval: a cost number typed by hand after Clear, or after Backspace, lists that
    ' costing and not the one picked before.
    <Fact>
    Public Sub TheApprovalListShowsACostNumberTypedIn()
        Dim sheets = {SaveCosting("precost", "ST-918"), SaveCosting("precost", "ST-919")}
        Dim numbers = sheets.Select(Function(s) Find(Of TextBox)(s, "txtCostNo")).Select(Function(b) {b.Text, b.Tag}).ToArray()
        For Each s In sheets : s.Close() : Next
        Dim app As New Target.frmCostingStatusApp With {.Tag = "C"}
        app.Show()
        Dim box = Find(Of TextBox)(app, "txtcostno"), grid As Object = app.Controls.Find("GrdDetails", True)(0)
        For Each reset As Action In {Sub() Find(Of Button)(app, "CmdClear").PerformClick(), Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Back)})}
            SetTag(app, "txtcostno", numbers(0)(0), numbers(0)(1))
            reset()
            box.Text = numbers(1)(0)
            Answering(Sub() app.GetType().GetMethod("CostStatus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing), "OK")
            grid.Row = 1 : grid.Col = 4
            Assert.Equal("1 ST-919", grid.MaxRows & " " & grid.Text)
        Next
        ' Both styles picked in the style lookup: the Cost No lookup lists their costings, the
        ' latest (an ST-919) first.
        SetTag(app, "txtstyle", "ST-918,ST-919", "'ST-918','ST-919'")
        SetTag(app, "txtcostno", "", "")
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.F2)}), "OK")
        Assert.Equal({"ST-919"}, Rows(Server.Service(), "select Style from tblPreCostHdr where CostNo = " & Val(box.Tag)).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
        app.Close()
    End Sub

    ' Factory costing: PreCosting Approval lists the pre costing and the approver approves its group
    ' on the sheet, which begins its factory costing; under Factory Costing, Search finds it, showing
    ' the pre costing's number (P.CostNo), and it is saved, approved under FactoryCosting Approval
    ' and amended, which leaves the pre costing's approved prices as they were. The Factory Order
    ' Sheet of an order made on the pre costing finds the approved factory costing; the factory cost
    ' review shows the amendment beside the current cost, with the sheet's own markup and buyer
    ' prices, and the Factory Costing Print's Amend No lookup lists it.
    <Fact>
    Public Sub AFactoryCostingBeginsFromTheApprovedPreCosting()
        Dim service = Server.Service()
        Dim pre = SaveCosting("precost", "ST-902")
        Dim preNo = pre.Controls.Find("txtCostNo", True)(0).Tag, preSno = pre.Controls.Find("txtCostNo", True)(0).Text
        pre.Close()
        Dim app As New Target.frmCostingStatusApp With {.Tag = "C"}
        Dim sheet = OpenFromApprovalList(app, "ST-902")
        Click(sheet, "Edit")
        Find(Of RadioButton)(sheet, "RbtnG1").Checked = True
        Assert.Contains("Record Updated", Answering(Sub() Click(sheet, "Save"), "No", "OK"))
        app.Close()
        Dim approved = Rows(service, "select AppFlag, App_UserId, CnfGroup, ArrivedPrice_Buyer, ArrivedPrice_Factory from tblPreCostHdr where CostNo = " & preNo)
        Assert.Equal("Y|1|1", String.Join("|", approved.Rows(0).ItemArray.Take(3)))
        ' Buyer Order's Cost No search finds the approved costing (saved with no picture or factory)
        ' and takes its order type,
        Using buyerOrder As New Target.frmBuyerOrder
            buyerOrder.Show()
            buyerOrder.Controls.Find("txtBuyer", True)(0).Tag = 501 : buyerOrder.Controls.Find("txtCostNo", True)(0).Text = preSno
            Answering(Sub() GetType(Target.frmBuyerOrder).GetMethod("CostingHelp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(buyerOrder, Nothing), "OK")
            Assert.Equal(preSno & "|Sample|ST-902", buyerOrder.Controls.Find("txtCostNo", True)(0).Text & "|" & buyerOrder.Controls.Find("cboOrderType", True)(0).Text & "|" & buyerOrder.Controls.Find("txtstyle", True)(0).Text)
            ' and its approved buyer price, as the database keeps it.
            Assert.Equal(CStr(approved.Rows(0)(3)), buyerOrder.Controls.Find("txtCostRate", True)(0).Text)
        End Using

        Dim f As Target.FrmPreCosting = Nothing
        Dim search = Sub()
                         f = New Target.FrmPreCosting With {.Tag = "factory"}
                         f.Show()
                         Find(Of TextBox)(f, "txtCostNo").Text = Rows(service, "select CostSno from tblFactoryCostHdr where Ref_CostNo = " & preSno).Rows(0)(0)
                         Answering(Sub() Click(f, "Help"), "OK")
                     End Sub
        search()
        Assert.Equal(preSno & "|ST-902", Find(Of TextBox)(f, "TextBoxRefNo").Text & "|" & Find(Of TextBox)(f, "txtStyle").Text)
        Dim costNo = CInt(Find(Of TextBox)(f, "txtCostNo").Tag)
        Click(f, "Edit")
        Assert.Contains("Record Updated", Answering(Sub() Click(f, "Save"), "No", "OK"))
        f.Close()
        Dim factoryApp As New Target.frmFactoryCostingStatusApp With {.Tag = "FC"}
        sheet = OpenFromApprovalList(factoryApp, "ST-902")
        Click(sheet, "Edit")
        Find(Of CheckBox)(sheet, "ChckApp").Checked = True
        Assert.Contains("Record Updated", Answering(Sub() Click(sheet, "Save"), "No", "OK"))
        ' Its Cost No lookup, with ST-902 and another style picked in the style lookup, finds it.
        SetTag(factoryApp, "txtstyle", "ST-902,ST-901", "'ST-902','ST-901'")
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of TextBox)(factoryApp, "txtcostno"), {New KeyEventArgs(Keys.F2)}), "OK")
        Assert.Equal(CStr(costNo), CStr(Find(Of TextBox)(factoryApp, "txtcostno").Tag))
        factoryApp.Close()
        Assert.Equal("Y", Rows(service, "select Approved from tblFactoryCostHdr where CostNo = " & costNo).Rows(0)(0))

        service.ExecuteQuery("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType, F_CostNo) values (902, 1, 501, 'B', " & preNo & ")")
        service.ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, Qty, Rate) values (9020, 902, 1, 501, 'PO-902', 100, 3)")
        Dim order As New Target.frmWorkOrder With {.Tag = "Normal"}
        order.Show()
        order.Controls.Find("txtIpoNo", True)(0).Text = "902"
        Assert.True(GetType(Target.frmWorkOrder).GetMethod("ReteriveFactoryPriceValidation", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(order, Nothing))
        order.Close()

        search()
        Click(f, "Edit")
        Assert.True(Find(Of CheckBox)(f, "ChkAmendment").Checked)
        Dim said = Answering(Sub() Click(f, "Save"), "No", "OK")
        Assert.Contains("Amendment No : 1", said)
        Assert.Contains("Record Updated", said)
        Assert.Equal(String.Join("|", approved.Rows(0).ItemArray), String.Join("|", Rows(service, "select AppFlag, App_UserId, CnfGroup, ArrivedPrice_Buyer, ArrivedPrice_Factory from tblPreCostHdr where CostNo = " & preNo).Rows(0).ItemArray))
        Assert.Equal(0, Rows(service, "select CostNo from tblPreCostHdr where CostNo = " & costNo).Rows.Count)
        ' The sheet sent for approval names the amendment and sums the trims the factory pays.
        Dim sent = f.CrystalForAttachment1(costNo, 1)
        Assert.Equal("Amend By : ADMIN", sent.Parameters().Find(Function(p) p.Key = "Amendedby").Value.Split(","c).Last().Trim())
        Assert.Equal("1", sent.Parameters().Find(Function(p) p.Key = "Amended_No").Value.Split(","c).Last().Trim())
        Assert.EndsWith("1.200", sent.Parameters().Find(Function(p) p.Key = "Trims_GTotal").Value)
        f.Close()

        Dim review As New Target.frmFactorycostreview
        review.Show()
        Find(Of TextBox)(review, "txtcostNo").Tag = costNo
        Assert.Empty(Answering(Sub() CType(review.Controls.Find("cmdExecute", True)(0), Button).PerformClick(), "OK"))
        Dim summary = Find(Of AxFPSpread.AxvaSpread)(review, "grdCostSummary")
        Assert.Equal(3, summary.MaxCols)
        Assert.Equal(SheetRows("tblFactoryCostBreakDownDtl", costNo), ReviewRows(summary, 3))
        review.Close()

        ' Factory Costing Print's Amend No lookup (F2), for the costing picked.
        Dim amendment As Target.clsGblSearch.Costtype
        Answering(Sub() amendment = New Target.clsGblSearch().FactryCostingAmendHelp("", " And CostNo = " & costNo), "OK")
        Assert.Equal("1|ST-902", amendment.AmendNo & "|" & amendment.Style)
    End Sub

    ' The sheet's Markup %, Buyer Price(Dzn) and (Pcs) rows as saved, and as a cost review's column
    ' shows them (its Markup %, Buyer Cost(Dzn) and (Pcs) rows).
    Private Function SheetRows(ByVal table As String, ByVal costNo As Integer) As String
        Return String.Join("|", Rows(Server.Service(), "select Group1 from " & table & " where CostNo = " & costNo & " and Slno in (9, 10, 12) order by Slno").Rows.Cast(Of DataRow).Select(Function(r) Val(r(0)).ToString("0.000")))
    End Function

    Private Shared Function ReviewRows(ByVal summary As AxFPSpread.AxvaSpread, ByVal col As Integer) As String
        Dim shown As New List(Of String)
        For Each row In {9, 10, 11}
            summary.Row = row : summary.Col = col
            shown.Add(Val(summary.Text).ToString("0.000"))
        Next
        Return String.Join("|", shown)
    End Function

    ' The factory costing's approval mail, its two sheets attached, goes to the first supervisor when
    ' the user has no second one (no copy address), through the company's mail server.
    <Fact>
    Public Sub AnApprovalMailGoesWithNoSecondSupervisor()
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim received As String = ""
        Dim server = Threading.Tasks.Task.Run(Sub()
                                                   Using client = listener.AcceptTcpClient(), reader As New IO.StreamReader(client.GetStream()), writer As New IO.StreamWriter(client.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                       writer.WriteLine("220 mail")
                                                       Dim line = reader.ReadLine(), data = False
                                                       Do Until line Is Nothing OrElse line.StartsWith("QUIT")
                                                           If data AndAlso line <> "." Then
                                                               received &= line & vbLf
                                                           Else
                                                               data = line.StartsWith("DATA")
                                                               writer.WriteLine(If(data, "354 go on", "250 OK"))
                                                           End If
                                                           line = reader.ReadLine()
                                                       Loop
                                                       writer.WriteLine("221 bye")
                                                   End Using
                                               End Sub)
        Dim sheet = IO.Path.GetTempFileName()
        Using f As New Target.FrmPreCosting With {.Tag = "factory"}
            Assert.Equal("Mail Sent Sucessfully", f.SendEmailAttachment1("merch@target.test", "", "127.0.0.1", CType(listener.LocalEndpoint, Net.IPEndPoint).Port, "Factory Costing ", "<html>FACTORY COSTING</html>", "boss@target.test", "", "False", {sheet}, {sheet}))
        End Using
        IO.File.Delete(sheet)
        Assert.True(server.Wait(10000))
        listener.Stop()
        Assert.Contains("To: boss@target.test", received)
    End Sub

    ' Pre Costing Review: an amended pre costing shows the amendment and the current cost side by
    ' side, four groups each, with the sheet's own markup and buyer prices; Pre Costing Print's Amend
    ' No lookup lists the amendment.
    <Fact>
    Public Sub AnAmendedPreCostingShowsInTheCostReview()
        Dim f = SaveCosting("precost", "ST-908")
        Dim costNo = CInt(Find(Of TextBox)(f, "txtCostNo").Tag)
        Click(f, "Edit")
        Find(Of CheckBox)(f, "ChkAmendment").Checked = True
        Assert.Contains("Amendment No : 1", Answering(Sub() Click(f, "Save"), "No", "OK"))
        f.Close()
        Dim review As New Target.frmcostreview
        review.Show()
        Find(Of TextBox)(review, "txtcostNo").Tag = costNo
        Assert.Empty(Answering(Sub() CType(review.Controls.Find("cmdExecute", True)(0), Button).PerformClick(), "OK"))
        Dim summary = Find(Of AxFPSpread.AxvaSpread)(review, "grdCostSummary")
        Assert.Equal(9, summary.MaxCols)
        Assert.Equal(SheetRows("tblPreCostBreakDownDtl", costNo), ReviewRows(summary, 6))
        review.Close()
        Dim amendment As Target.clsGblSearch.Costtype
        Answering(Sub() amendment = New Target.clsGblSearch().preCostingAmendHelp("", " And CostNo = " & costNo), "OK")
        Assert.Equal("1|ST-908|NORDIC WEAR", amendment.AmendNo & "|" & amendment.Style & "|" & amendment.Buyer)
    End Sub

    ' Budget Input: New, a buyer's months entered (the row total is the screen's), Save; the budget
    ' shows again through its help and prints with its rows; the Global Budget Report sums it, and
    ' Budget Vs Actual sets the orders of the month beside it.
    <Fact>
    Public Sub AGlobalBudgetIsSavedFoundAgainAndPrinted()
        Dim f As New Target.frmGlobalBudget_Mst
        Answering(Sub() f.Show(), "OK")
        Click(f, "Add")
        Dim grid As Object = f.Controls.Find("GridDetails", True)(0)
        grid.Row = 1
        grid.Col = 1 : grid.Text = "1"
        grid.Col = 2 : grid.Text = "NORDIC WEAR" : grid.CellTag = "501"
        grid.Col = 3 : grid.Text = "ADMIN" : grid.CellTag = "1"
        grid.Col = 4 : grid.Text = "NORWAY" : grid.CellTag = "501"
        grid.Col = 5 : grid.Text = "100"
        grid.Col = 6 : grid.Text = "50.5"
        GetType(Target.frmGlobalBudget_Mst).GetMethod("calculateGridTotal", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {1})
        grid.Col = 17
        Assert.Equal(150.5, Val(grid.Text))
        Dim said = Answering(Sub() Click(f, "Save"), "OK")
        Assert.Contains("Record saved successfully", said)

        Answering(Sub() Click(f, "Help"), "OK")
        grid.Row = 1
        grid.Col = 2 : Assert.Equal("NORDIC WEAR", grid.Text)
        grid.Col = 6 : Assert.Equal(50.5, Val(grid.Text))
        grid.Col = 17 : Assert.Equal(150.5, Val(grid.Text))

        Answering(Sub() Click(f, "Print"), "Yes", "OK")
        Dim viewer = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Last()
        Dim printed = CType(viewer.Controls(0), Microsoft.Reporting.WinForms.ReportViewer).LocalReport.DataSources(0).Value
        Assert.Equal("NORDIC WEAR|150.5", CType(printed, DataTable).Rows(0)("Buyer") & "|" & CType(printed, DataTable).Rows(0)("Total"))
        viewer.Close()
        f.Close()

        Dim report As New Target.GblbudgetReport
        report.Show()
        SetTag(report, "txtCompany", "TARGET GARMENTS", 1)
        Answering(Sub() CType(report.Controls.Find("butShow", True)(0), Button).PerformClick(), "OK")
        viewer = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Last()
        printed = CType(viewer.Controls(0), Microsoft.Reporting.WinForms.ReportViewer).LocalReport.DataSources(0).Value
        Assert.Equal("NORDIC WEAR|Administrator|NORWAY|150.5", CType(printed, DataTable).Rows(0)("Buyer") & "|" & CType(printed, DataTable).Rows(0)("MerchandiserName") & "|" & CType(printed, DataTable).Rows(0)("SalesCountryName") & "|" & CType(printed, DataTable).Rows(0)("Total"))
        viewer.Close()
        report.Close()

        Server.Service().ExecuteQuery("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, UserId, OrderType) values (908, 1, 501, 1, 'B')")
        Server.Service().ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, Qty, ShipQty, Rate, OrderDt) values (9080, 908, 1, 501, 'PO-908', 10, 4, 3, '" & Today.Year & "0115')")
        Dim actual As New Target.GblbudgetVvActalReport
        actual.Show()
        SetTag(actual, "txtCompany", "TARGET GARMENTS", 1)
        ' A country picked through its help narrows the budgets and the orders of its buyers alike.
        Server.Service().ExecuteQuery("insert into tblCountryAssignDtl (BuyerId, CountryId) values (501, 501)")
        SetTag(actual, "txtCountry", "NORWAY", 501)
        Answering(Sub() CType(actual.Controls.Find("butShow", True)(0), Button).PerformClick(), "OK")
        viewer = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Last()
        Dim compared = CType(CType(viewer.Controls(0), Microsoft.Reporting.WinForms.ReportViewer).LocalReport.DataSources(0).Value, DataTable).Rows(0)
        Assert.Equal("NORDIC WEAR|100|30|12|150.5", compared("Buyer") & "|" & compared("JanBudgetOrder") & "|" & compared("JanActualOrder") & "|" & compared("JanActualShipped") & "|" & compared("TotalBudgetOrder"))
        viewer.Close()
        SetTag(actual, "txtCountry", "SWEDEN", 502)
        Assert.Contains("Records not found", String.Join("|", Answering(Sub() CType(actual.Controls.Find("butShow", True)(0), Button).PerformClick(), "OK")))
        actual.Close()
    End Sub

    ' Request Prn › Pre Costing Print: the costing picked by its number prints its sheet, and in the
    ' Excel format the sheet is written to a workbook.
    <Fact>
    Public Sub ThePreCostingPrintScreenPrintsTheSheet()
        Dim sheet = SaveCosting("precost", "ST-904")
        Dim costNo = sheet.Controls.Find("txtCostNo", True)(0)
        Dim number = costNo.Text, key = costNo.Tag
        sheet.Close()
        Dim f As New Target.frmReq With {.Tag = "COST"}
        f.Show()
        SetTag(f, "txtReqNo", number, key)
        Answering(Sub() CType(f.Controls.Find("CmdPrint", True)(0), Button).PerformClick(), "OK")
        Assert.True(Report IsNot Nothing, String.Join(" | ", Said))
        Assert.EndsWith("POPLIN 40S", Report.Parameters().Find(Function(p) p.Key = "Group1").Value)
        Assert.StartsWith("Final Costing", Report.Parameters().Find(Function(p) p.Key = "Amend").Value)
        CType(f.Controls.Find("ComboBoxFormat", True)(0), ComboBox).SelectedIndex = 1
        Assert.Empty(Answering(Sub() CType(f.Controls.Find("CmdPrint", True)(0), Button).PerformClick(), "OK"))
        f.Close()
    End Sub

    ' M I S › Costing Status › View: costings saved as Confirmed, PipeLine and Cancelled show "Yes",
    ' "Pipeline" and "No" in their rows' Confirm Status, and the "Please Wait" box shown meanwhile
    ' has gone, giving the screen back.
    <Fact>
    Public Sub TheCostingStatusShowsAConfirmedCostingAndGivesTheScreenBack()
        Dim styles = {"ST-912", "ST-913", "ST-914"}, statuses = {"RbtnConfirm", "RptPipeline", "RptnCancelled"}
        For i = 0 To 2
            Dim sheet As New Target.FrmPreCosting With {.Tag = "precost"}
            sheet.Show()
            FillIn(sheet, styles(i))
            Find(Of RadioButton)(sheet, statuses(i)).Checked = True
            Answering(Sub() Click(sheet, "Save"), "No", "OK")
            sheet.Close()
        Next
        ' A child of the main window, as its menu opens it (a child's Activated, which clears the screen,
        ' comes when it is shown, not when the box goes).
        Dim main As New Form With {.IsMdiContainer = True}
        main.Show()
        Dim f As New Target.frmCostingStatus With {.Tag = "C", .MdiParent = main}
        f.Show()
        SetTag(f, "txtstyle", "ST-912,ST-913,ST-914", "'ST-912','ST-913','ST-914'")
        Using boxes As New Dialogs()
            CType(f.Controls.Find("cmdWindows", True)(0), Button).PerformClick()
            Assert.Empty(boxes.Seen)
        End Using
        Dim grid As Object = f.Controls.Find("GrdDetails", True)(0)
        Dim headers As New List(Of String), confirmed As New List(Of String)
        For c = 1 To grid.MaxCols
            grid.Row = 0 : grid.Col = c
            headers.Add(grid.Text)
        Next
        For r = 1 To grid.MaxRows
            grid.Row = r : grid.Col = headers.IndexOf("Style No") + 1
            Dim style As String = grid.Text
            grid.Col = headers.IndexOf("Confirm Status") + 1
            confirmed.Add(style & " " & grid.Text)
        Next
        confirmed.Sort()
        Assert.Equal({"ST-912 Yes", "ST-913 Pipeline", "ST-914 No"}, confirmed)
        Assert.Empty(Application.OpenForms.OfType(Of Target.PleaseWait)())
        Dim xplat = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        Assert.True(CBool(xplat.GetMethod("IsEnabled", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {f.Handle})))
        main.Close()
    End Sub

    ' M I S › Costing Status › View, a style typed in rather than picked from its lookup: its costing
    ' is listed; so is it with its cost number typed in instead.
    <Fact>
    Public Sub TheCostingStatusListsAStyleTypedIn()
        SaveCosting("precost", "ST-917").Close()
        Dim main As New Form With {.IsMdiContainer = True}
        main.Show()
        Dim f As New Target.frmCostingStatus With {.Tag = "C", .MdiParent = main}
        f.Show()
        For Each typed In {New String() {"txtstyle", "ST-917"}, New String() {"txtcostno", CStr(Rows(Server.Service(), "select CostSno from tblPreCostHdr where Style = 'ST-917'").Rows(0)(0))}}
            Find(Of TextBox)(f, "txtstyle").Text = "" : Find(Of TextBox)(f, typed(0)).Text = typed(1)
            Using boxes As New Dialogs()
                Find(Of Button)(f, "cmdWindows").PerformClick()
                Assert.Empty(boxes.Seen)
            End Using
            Assert.Equal(1, CType(f.Controls.Find("GrdDetails", True)(0), Object).MaxRows)
        Next
        main.Close()
    End Sub

    ' Costing status of frmSampleStatus (Tag C), View with a cost number typed in rather than picked
    ' from its lookup lists that costing alone; with a style typed in instead, that style's.
    <Fact>
    Public Sub TheSampleStatusCostingListsACostNoOrStyleTypedIn()
        SaveCosting("precost", "ST-918").Close()
        SaveCosting("precost", "ST-919").Close()
        Dim main As New Form With {.IsMdiContainer = True}
        main.Show()
        Dim f As New Target.frmSampleStatus With {.Tag = "C", .MdiParent = main}
        f.Show()
        For Each typed In {New String() {"txtcostno", CStr(Rows(Server.Service(), "select CostSno from tblPreCostHdr where Style = 'ST-919'").Rows(0)(0)), "ST-919"}, New String() {"txtstyle", "ST-918", "ST-918"}}
            Find(Of TextBox)(f, "txtcostno").Text = "" : Find(Of TextBox)(f, typed(0)).Text = typed(1)
            Using boxes As New Dialogs()
                Find(Of Button)(f, "cmdWindows").PerformClick()
                Assert.Empty(boxes.Seen)
            End Using
            Dim shown = Application.OpenForms.OfType(Of Target.FrmOrderStatus)().Last()
            Dim grid As Object = shown.Controls.Find("grdDetails", True)(0), styles As New List(Of String)
            For r = 1 To grid.MaxRows
                grid.Row = r : grid.Col = 6
                If CStr(grid.Text).StartsWith("ST-") Then styles.Add(grid.Text)
            Next
            Assert.Equal({typed(2)}, styles.ToArray())
            shown.Close()
        Next
        main.Close()
    End Sub

    ' M I S › Costing Status, "With Ammend.", View: a costing approved on group 1, with a fabric in
    ' group 2 too, amended five times in Pre Costing with a new fabric rate each time, shows under
    ' Amend-1 and Amend-2 the factory and buyer prices it had before each amendment, and a costing
    ' never amended 0; with "Fabric wise", the same on its confirmed group's line, and its group 2
    ' line shows that group's prices as each amendment kept them. Print without "Fabric wise" gives
    ' the approval, Confirm Status and the five amendments' columns each its own.
    <Fact>
    Public Sub TheCostingStatusShowsThePricesEachAmendmentKept()
        Dim service = Server.Service()
        Dim fabricCalculation = GetType(Target.FrmPreCosting).GetMethod("FabricCalculation", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each style In {"ST-915", "ST-916"}
            Dim sheet As New Target.FrmPreCosting With {.Tag = "precost"}
            sheet.Show()
            FillIn(sheet, style)
            With Find(Of AxFPSpread.AxvaSpread)(sheet, "GrdFabric")
                For col = 1 To 13
                    .Row = 1 : .Col = col
                    Dim text = .Text, tag = .CellTag
                    .Row = 2
                    .Text = If(col = 12, "Group2", If(col = 7, "4", text)) : .CellTag = tag
                Next
            End With
            fabricCalculation.Invoke(sheet, Nothing)
            Find(Of RadioButton)(sheet, "RbtnG1").Checked = True
            Answering(Sub() Click(sheet, "Save"), "No", "OK")
            sheet.Close()
        Next
        Dim costNo = CInt(Rows(service, "select CostNo from tblPreCostHdr where Style = 'ST-915'").Rows(0)(0))
        ' The costing's factory and buyer price, then group 2's, as each amendment finds them.
        Dim kept As New List(Of String())
        For Each price In {"3.5", "4", "4.5", "5", "5.5"}
            kept.Add(Rows(service, "select H.ArrivedPrice_Factory, H.ArrivedPrice_Buyer, F.Group2, B.Group2 from tblPreCostHdr H join tblPreCostBreakDownDtl F on F.CostNo = H.CostNo and F.Slno = 7 join tblPreCostBreakDownDtl B on B.CostNo = H.CostNo and B.Slno = 12 where H.CostNo = " & costNo).Rows(0).ItemArray.Select(Function(v) Format(Val(v), "0.00")).ToArray())
            Dim f As New Target.FrmPreCosting With {.Tag = "precost"}
            f.Show()
            f.EditRetrive(costNo)
            Click(f, "Edit")
            Find(Of CheckBox)(f, "ChkAmendment").Checked = True
            With Find(Of AxFPSpread.AxvaSpread)(f, "GrdFabric")
                .Row = 1 : .Col = 7 : .Text = price
            End With
            fabricCalculation.Invoke(f, Nothing)
            Assert.Contains("Record Updated", Answering(Sub() Click(f, "Save"), "No", "OK"))
            f.Close()
        Next
        Assert.NotEqual(kept(0)(0), kept(1)(0))
        Assert.True(Val(kept(0)(2)) > 0)
        Dim main As New Form With {.IsMdiContainer = True}
        main.Show()
        For Each fabricWise In {False, True}
            Dim status As New Target.frmCostingStatus With {.Tag = "C", .MdiParent = main}
            status.Show()
            SetTag(status, "txtstyle", "ST-915,ST-916", "'ST-915','ST-916'")
            Find(Of CheckBox)(status, "CheckBoxWithAmmend").Checked = True
            Find(Of CheckBox)(status, "ChkSummary").Checked = fabricWise
            Using boxes As New Dialogs()
                CType(status.Controls.Find("cmdWindows", True)(0), Button).PerformClick()
                Assert.Empty(boxes.Seen)
            End Using
            ' Row 0 names Amend-1 over its factory and buyer columns, row 1 those two; each line from
            ' row 2 on: its style (blank on a costing's further lines) and its Amend-1 and Amend-2
            ' factory and buyer prices.
            Dim grid As Object = status.Controls.Find("GrdDetails", True)(0)
            Dim headers As New List(Of String)
            For c = 1 To grid.MaxCols
                grid.Row = 0 : grid.Col = c
                headers.Add(grid.Text)
            Next
            Dim amend = headers.IndexOf("Amend-1") + 1, lines As New List(Of String)
            For r = 2 To grid.MaxRows
                grid.Row = r : grid.Col = headers.IndexOf("Style No") + 1
                Dim line As New List(Of String) From {grid.Text}
                For c = amend To amend + 3
                    grid.Col = c
                    line.Add(Format(Val(grid.Text), "0.00"))
                Next
                lines.Add(String.Join(" ", line))
            Next
            Dim amended = "ST-915 " & String.Join(" ", kept(0)(0), kept(0)(1), kept(1)(0), kept(1)(1))
            If fabricWise Then
                Assert.Equal({"ST-916 0.00 0.00 0.00 0.00", " 0.00 0.00 0.00 0.00", amended, " " & String.Join(" ", kept(0)(2), kept(0)(3), kept(1)(2), kept(1)(3))}, lines)
            Else
                Assert.Equal({"ST-916 0.00 0.00 0.00 0.00", amended}, lines)
                ' Print, with "With Ammend." and without, the costing approved: on its row each value
                ' under its own heading (row 6 names the amendment, row 7 the column) from With GSP on.
                service.ExecuteQuery("update tblPreCostHdr set AppFlag = 'Y', App_UserId = 1, AppDt = '2027-02-01' where CostNo = " & costNo)
                Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "CostingStatus" & Guid.NewGuid().ToString("N"))
                IO.Directory.CreateDirectory(folder)
                SaveSetting("Mail", "Path", "CopyFolder", folder)
                Dim costSno = CStr(Rows(service, "select CostSno from tblPreCostHdr where CostNo = " & costNo).Rows(0)(0))
                Dim approval = {"With GSP=No", "Approved=Yes", "Approved_By=Administrator", "Approved_Dt=01/02/2027", "Confirm Status=PipeLine"}
                Try
                    For Each withAmmend In {True, False}
                        Find(Of CheckBox)(status, "CheckBoxWithAmmend").Checked = withAmmend
                        Using New Dialogs()
                            Find(Of Button)(status, "cmdWindows").PerformClick()
                            Find(Of Button)(status, "ButtonPrint").PerformClick()
                        End Using
                        Dim sheet = IO.File.ReadAllLines(folder & "\CostingStatusReport.Xls").Select(Function(l) l.Split(","c)).ToList()
                        Dim row = sheet.First(Function(f) f(0) = costSno)
                        Dim printed = Enumerable.Range(17, row.Length - 17).Select(Function(c) Trim(sheet(5)(c) & " " & sheet(6)(c)) & "=" & If(c > 21, Format(Val(row(c)), "0.00"), row(c)))
                        Dim amends = kept.SelectMany(Function(k) k.Take(2)).Select(Function(v, i) "Amend-" & (i \ 2 + 1) & If(i Mod 2 = 0, " Factory Price=", " Buyer Price=") & v)
                        Assert.Equal(If(withAmmend, approval.Concat(amends), approval), printed)
                    Next
                Finally
                    DeleteSetting("Mail", "Path")
                End Try
            End If
            status.Close()
        Next
        main.Close()
    End Sub

    ' M I S › Projected Profit Report: an order booked on a costing shows its buyer value, its
    ' factory value at the costing's factory price, and the profit between them.
    <Fact>
    Public Sub TheProjectedProfitOfAnOrderComesFromItsCosting()
        Dim sheet = SaveCosting("precost", "ST-906")
        Dim costNo = CInt(sheet.Controls.Find("txtCostNo", True)(0).Tag)
        sheet.Close()
        Dim service = Server.Service()
        service.ExecuteQuery("update tblPreCostHdr set ArrivedPrice_Factory = 4 where CostNo = " & costNo)
        service.ExecuteQuery("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType, StyleNo, F_CostNo) values (906, 1, 501, 'B', 'ST-906', " & costNo & ")")
        service.ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, SeasonId, GarmentId, OrderNo, Style, Qty, Rate) values (9060, 906, 1, 501, 501, 501, 'PO-906', 'ST-906', 1000, 6)")
        Dim f As New Target.frmProjectedProfitReport With {.Tag = "PPR"}
        f.Show()
        Answering(Sub() CType(f.Controls.Find("butShow", True)(0), Button).PerformClick(), "OK")
        Dim grid As Object = f.Controls.Find("GrdDetails", True)(0)
        Dim found = False
        For r = 1 To grid.MaxRows
            grid.Row = r : grid.Col = 6
            If grid.Text.StartsWith("906 /") Then
                found = True
                grid.Col = 12 : Assert.Equal("1000", grid.Text)
                grid.Col = 13 : Assert.Equal("$4.00", grid.Text)
                grid.Col = 14 : Assert.Equal("$6.00", grid.Text)
                grid.Col = 15 : Assert.Equal("$4000", grid.Text)
                grid.Col = 21 : Assert.Equal("1000", grid.Text)
            End If
        Next
        Assert.True(found, String.Join(" | ", Said))
        ' Print: the report's rows carry each IPO's order numbers.
        Answering(Sub() CType(f.Controls.Find("ButtonPrint", True)(0), Button).PerformClick(), "OK")
        Dim viewer = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Last()
        Dim printed = CType(CType(viewer.Controls(0), Microsoft.Reporting.WinForms.ReportViewer).LocalReport.DataSources(0).Value, DataTable)
        Assert.Equal("PO-906", printed.Select("Ipono = 906")(0)("PONO"))
        viewer.Close()
        f.Close()
    End Sub

    ' M I S › Projected Profit Report: every order and model number of an IPO is listed, also one
    ' written inside another ("PO-921" in "PO-9211"), on the screen and in its Excel export.
    <Fact>
    Public Sub TheProjectedProfitListsEachOrderAndModelNumberOfAnIpo()
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType, StyleNo) values (921, 1, 501, 'B', 'ST-921')")
        service.ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, ModelNo, Style, Qty, Rate) values (9210, 921, 1, 501, 'PO-9211', 'M1', 'ST-921', 100, 6), (9211, 921, 1, 501, 'PO-921', 'M12', 'ST-921', 100, 6)")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "ProjectedProfit" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        SaveSetting("Mail", "Path", "CopyFolder", folder)
        Dim f As New Target.frmProjectedProfitReport With {.Tag = "PPR"}
        Try
            f.Show()
            Answering(Sub() CType(f.Controls.Find("butShow", True)(0), Button).PerformClick(), "OK")
            Dim grid As Object = f.Controls.Find("GrdDetails", True)(0)
            Dim orders = "", models = ""
            For r = 1 To grid.MaxRows
                grid.Row = r : grid.Col = 6
                If grid.Text.StartsWith("921 /") Then
                    grid.Col = 7 : orders = grid.Text
                    grid.Col = 8 : models = grid.Text
                End If
            Next
            Assert.Equal({"PO-921", "PO-9211", "M1", "M12"}, orders.Split(","c).OrderBy(Function(v) v).Concat(models.Split(","c).OrderBy(Function(v) v)))
            Answering(Sub() CType(f.Controls.Find("ButtonExportToXl", True)(0), Button).PerformClick(), "OK")
            Assert.Contains("""" & orders & """,""" & models & """", IO.File.ReadAllText(folder & "\ProjectedProfitReport.Xls"))
        Finally
            DeleteSetting("Mail", "Path")
            f.Close()
        End Try
    End Sub

    ' M I S › Projected Profit Report: a buyer group's profit % averages all its buyers' IPOs, and a
    ' style typed by hand into the style box picks that style's IPO alone.
    <Fact>
    Public Sub TheProjectedProfitAveragesAGroupAndFiltersATypedStyle()
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer, GBuyerId) values (930, 'GROUP 93', 0), (931, 'BUYER 931', 930), (932, 'BUYER 932', 930)")
        service.ExecuteQuery("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType, StyleNo) values (931, 1, 931, 'B', 'ST-931'), (932, 1, 931, 'B', 'ST-932'), (933, 1, 932, 'B', 'ST-933')")
        service.ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, Style, Qty, Rate) values (9310, 931, 1, 931, 'PO-931', 'ST-931', 100, 6), (9320, 932, 1, 931, 'PO-932', 'ST-932', 100, 6), (9330, 933, 1, 932, 'PO-933', 'ST-933', 100, 6)")
        Target.gblUserDet.strBuyerIds = "(931,932)"
        Dim f As New Target.frmProjectedProfitReport With {.Tag = "PPR"}
        Try
            f.Show()
            Dim grid As Object = f.Controls.Find("GrdDetails", True)(0)
            Dim column = Function(c As Integer)
                             Dim texts As New List(Of String)
                             For r = 1 To grid.MaxRows
                                 grid.Row = r : grid.Col = c : texts.Add(grid.Text)
                             Next
                             Return texts
                         End Function
            Answering(Sub() CType(f.Controls.Find("butShow", True)(0), Button).PerformClick(), "OK")
            ' Each IPO has no factory price, so each makes 100% and so does the group.
            Assert.Equal("100.00%", column(17)(column(11).IndexOf("Buyer Group Total :")))
            CType(f.Controls.Find("txtStyle", True)(0), TextBox).Text = "ST-932"
            Answering(Sub() CType(f.Controls.Find("butShow", True)(0), Button).PerformClick(), "OK")
            Assert.Equal({"932 / ST-932"}, column(6).Where(Function(v) v.Contains(" / ")))
            ' Its booked-order print takes the typed style as the style and the picked division as the division.
            Dim division = CType(f.Controls.Find("CboDiv", True)(0), ComboBox)
            division.SelectedIndex = division.FindStringExact("GENERAL")
            Dim booked As New DataSet
            booked.Tables.Add().Rows.Add()
            GetType(Target.frmProjectedProfitReport).GetMethod("RDLCPrint", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(DataSet)}, Nothing).Invoke(f, {booked})
            Dim viewer = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Last()
            Dim report = CType(viewer.Controls(0), Microsoft.Reporting.WinForms.ReportViewer).LocalReport
            Dim shown = CType(report.GetType().GetField("Parameters", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(report), List(Of Microsoft.Reporting.WinForms.ReportParameter))
            Assert.Equal({"ST-932", "GENERAL"}, {"Style", "Division"}.Select(Function(n) CStr(shown.First(Function(p) p.Name = n).Values(0))))
            viewer.Close()
        Finally
            Target.gblUserDet.strBuyerIds = "(501)"
            f.Close()
        End Try
    End Sub

    ' M I S › Booked Order Detail (frmProjectedProfitReport, Tag BOR), Graph: the factory delivery
    ' date column ticked shows the line's factory delivery date, not its ship date.
    <Fact>
    Public Sub TheBookedOrderGraphShowsTheFactoryDeliveryDate()
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType, StyleNo) values (941, 1, 501, 'B', 'ST-941')")
        service.ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, Style, Qty, Rate, ShipDt, FacDelDt) values (9410, 941, 1, 501, 'PO-941', 'ST-941', 100, 6, '2030-05-20', '2030-04-15')")
        Dim f As New Target.frmProjectedProfitReport With {.Tag = "BOR"}
        f.Show()
        Find(Of TextBox)(f, "txtIPONO").Text = "941" : Find(Of TextBox)(f, "txtIPONO").Tag = "941"
        Dim columns = Find(Of CheckedListBox)(f, "ChkLstCol")
        For i = 0 To columns.Items.Count - 1
            columns.SetItemChecked(i, {"OrderNo", "FacDelDt"}.Contains(CStr(columns.Items(i))))
        Next
        Answering(Sub() Find(Of Button)(f, "BtnGraph").PerformClick(), "OK")
        Dim shown = Application.OpenForms.OfType(Of Target.FrmOrderStatus)().Last()
        Dim grid As Object = shown.Controls.Find("grdDetails", True)(0), texts As New List(Of String)
        For r = 0 To 1
            grid.Row = r : grid.Col = 2 : texts.Add(grid.Text)
        Next
        Assert.Equal({"FacDelDt", "15/04/2030"}, texts)
        shown.Close()
        f.Close()
    End Sub

    ' Supplier Costing: an order line's costing processes come in at their average cost, the
    ' supplier's costs are entered and saved, and the costing reads back under its number.
    <Fact>
    Public Sub ASupplierCostingIsSavedFromTheOrdersCosting()
        Dim sheet = SaveCosting("precost", "ST-907")
        Dim costNo = CInt(sheet.Controls.Find("txtCostNo", True)(0).Tag)
        sheet.Close()
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblGenMst (AccId, AccName, AccType) values (507, 'STITCH WORKS', 'S')")
        service.ExecuteQuery("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType, StyleNo, F_CostNo) values (907, 1, 501, 'B', 'ST-907', " & costNo & ")")
        service.ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, Style, Qty, Rate) values (9070, 907, 1, 501, 'PO-907', 'ST-907', 500, 6)")
        Dim f As New Target.frmSupplierCosting
        f.Show()
        Click(f, "Add")
        SetTag(f, "txtIPoNo", "907", Nothing)
        SetTag(f, "txtOrderNo", "PO-907", 9070)
        SetTag(f, "txtBuyer", "NORDIC WEAR", 501)
        SetTag(f, "txtSupplierId", "STITCH WORKS", 507)
        Dim company = f.Controls.Find("lblCompany", True)(0)
        company.Text = "TARGET GARMENTS" : company.Tag = 1
        ' A process row left marked by an order picked before is not carried into this costing.
        Dim grid As Object = f.Controls.Find("grdDetails", True)(0)
        grid.Row = 2 : grid.Col = 1 : grid.Text = "1" : grid.Col = 2 : grid.Text = "DYEING"
        grid.Col = 3 : grid.Text = "USD" : grid.Col = 4 : grid.Text = "3" : grid.Col = 5 : grid.Text = "2"
        GetType(Target.frmSupplierCosting).GetMethod("RetrieveNew", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {9070L})
        grid.Row = 1
        grid.Col = 2 : Assert.Equal("WASHING", grid.Text)
        grid.Col = 4 : Assert.Equal(2, Val(grid.Text))
        grid.Col = 3 : grid.Text = "USD"
        grid.Col = 5 : grid.Text = "1.8"
        Dim said = Answering(Sub() Click(f, "Save"), "Print ?=>No", "OK")
        Dim saved = Rows(service, "select D.ProcessDesc, D.AvgCost, D.SuppCost, H.SupplierId from tblSuppCostDtl D join tblSuppCostHdr H on H.SuppCostNo = D.SuppCostNo where H.Orderid = 9070")
        Assert.True(saved.Rows.Count = 1, String.Join(" | ", said))
        Assert.Equal("WASHING|2|1.8|507", String.Join("|", saved.Rows(0).ItemArray))
        f.Close()
    End Sub

    ' The sheet's trims help: its query goes lower-cased, and the active trim is still found.
    <Fact>
    Public Sub TheTrimsHelpFindsTheActiveTrim()
        Dim found As Target.clsGblSearch.TrimCodeType
        Answering(Sub() found = New Target.clsGblSearch().TrimITemCodee("", "", 1, True, "M"), "OK")
        Assert.True(found.Ret)
        Assert.Equal("501|BUTTON 18L", found.TrimID & "|" & found.TrimDesc)
    End Sub

    ' An approved costing amended: its approved prices become its cost rate, and the order line
    ' made on it takes the buyer price when the user agrees.
    <Fact>
    Public Sub AnApprovedCostingAmendedGivesItsBuyerPriceToTheOrder()
        Dim sheet = SaveCosting("precost", "ST-911")
        Dim costNo = CInt(Find(Of TextBox)(sheet, "txtCostNo").Tag)
        Dim costSno = Find(Of TextBox)(sheet, "txtCostNo").Text
        sheet.Close()
        Dim service = Server.Service()
        service.ExecuteQuery("update tblPreCostHdr set AppFlag = 'Y', CnfGroup = '1' where CostNo = " & costNo)
        service.ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, Style, Qty, Rate, CostNo) values (9110, 911, 1, 501, 'PO-911', 'ST-911', 100, 1, " & costNo & ")")
        Dim f As New Target.FrmPreCosting With {.Tag = "precost"}
        f.Show()
        Find(Of TextBox)(f, "txtCostNo").Text = costSno
        Answering(Sub() Click(f, "Help"), "OK")
        Click(f, "Edit")
        Assert.True(Find(Of CheckBox)(f, "ChkAmendment").Checked)
        Dim said = Answering(Sub() Click(f, "Save"), "buyer price=>Yes", "No", "OK")
        Assert.Contains("Record Updated", said)
        f.Close()
        Dim price = Rows(service, "select ArrivedPrice_Buyer from tblPreCostHdr where CostNo = " & costNo).Rows(0)(0)
        Assert.True(Val(price) > 0)
        Assert.Equal(Val(price), Val(Rows(service, "select Rate from tblOrderDtl where OrderId = 9110").Rows(0)(0)))
    End Sub

    ' The sheet's fabric rule: each ticked row costs its consumption times its rate, the rows add up
    ' by group, and the allowance percent goes on top, each group priced from it; a sheet without a
    ' buyer is not saved.
    <Fact>
    Public Sub TheFabricCostAddsUpByGroupWithTheAllowanceAndABuyerIsRequired()
        Dim f As New Target.FrmPreCosting With {.Tag = "precost"}
        f.Show()
        Click(f, "Add")
        With Find(Of AxFPSpread.AxvaSpread)(f, "GrdFabric")
            For Each row In {New Object() {1, "2.5", "3", "Group1"}, New Object() {2, "1.25", "2", "Group1"}, New Object() {3, "4", "1.5", "Group2"}, New Object() {4, "9", "9", "Group3"}}
                .Row = row(0)
                .Col = 1 : .Text = If(row(0) = 4, "0", "1")
                .Col = 5 : .Text = row(1)
                .Col = 7 : .Text = row(2)
                .Col = 12 : .Text = row(3)
            Next
        End With
        Find(Of Control)(f, "txtNetPer").Text = "4"
        GetType(Target.FrmPreCosting).GetMethod("FabricCalculation", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
        Assert.Equal("10.000|6.000|0.000", Find(Of Control)(f, "txtGroup1").Text & "|" & Find(Of Control)(f, "txtGroup2").Text & "|" & Find(Of Control)(f, "txtGroup3").Text)
        Assert.Equal("10.400|6.240", Find(Of Control)(f, "txtNet1").Text & "|" & Find(Of Control)(f, "txtNet2").Text)
        ' Without a commission each group's price per dozen (row 10) and per piece (row 12) is its
        ' cost; with group 1 emptied and a 10% commission, group 2 is still priced.
        Dim misc = Find(Of AxFPSpread.AxvaSpread)(f, "GrdMisc")
        Dim prices = Function()
                         Dim shown As New List(Of String)
                         For Each row In {10, 12}
                             For Each col In {4, 5}
                                 misc.Row = row : misc.Col = col
                                 shown.Add(misc.Text)
                             Next
                         Next
                         Return String.Join("|", shown)
                     End Function
        Assert.Equal("10.400|6.240|0.867|0.520", prices())
        With Find(Of AxFPSpread.AxvaSpread)(f, "GrdFabric")
            .Col = 1
            .Row = 1 : .Text = "0"
            .Row = 2 : .Text = "0"
        End With
        misc.Row = 9 : misc.Col = 2 : misc.Text = "10"
        GetType(Target.FrmPreCosting).GetMethod("FabricCalculation", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
        Assert.Equal("0.000|6.933|0.000|0.578", prices())

        SetTag(f, "txtStyle", "ST-909", Nothing)
        Assert.Equal({"Select the Buyer"}, Answering(Sub() Click(f, "Save"), "OK"))
        Assert.Equal(0, Rows(Server.Service(), "select CostNo from tblPreCostHdr where Style = 'ST-909'").Rows.Count)
        f.Close()
    End Sub

    ' The sheet's picture: a picture picked and updated is kept under an id that the costing saves,
    ' and it shows again when the costing is read back, and in M I S › Costing Status "With Image",
    ' beside a costing saved later without one (the first row, no picture: the column's first value null).
    <Fact>
    Public Sub ThePictureOfACostingIsKeptAndShownAgain()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "a10-costing-picture.jpg")
        Using picture As New Drawing.Bitmap(40, 30)
            picture.Save(file, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Dim f As New Target.FrmPreCosting With {.Tag = "precost"}
        f.Show()
        FillIn(f, "ST-910")
        ' The file as the picture dialog hands it back.
        CType(GetType(Target.FrmPreCosting).GetProperty("OFDImage", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), OpenFileDialog).FileName = file
        Dim box = Find(Of PictureBox)(f, "pbxPhoto")
        box.Image = Drawing.Image.FromFile(file)
        ' Update, on the picture's tab.
        Assert.Contains("Image SucessFully Updated", Answering(Sub() GetType(Target.FrmPreCosting).GetMethod("BtnUpdate_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty}), "OK"))
        Dim imageId = CInt(box.Tag)
        Assert.True(imageId > 0)
        Answering(Sub() Click(f, "Save"), "No", "OK")
        f.Close()
        Dim costNo = CInt(Rows(Server.Service(), "select CostNo from tblPreCostHdr where Style = 'ST-910' and ImageID = " & imageId).Rows(0)(0))
        Dim again As New Target.FrmPreCosting With {.Tag = "precost"}
        again.Show()
        again.EditRetrive(costNo)
        Assert.NotNull(Find(Of PictureBox)(again, "pbxPhoto").Image)
        Assert.Equal(imageId, CInt(Find(Of PictureBox)(again, "pbxPhoto").Tag))
        again.Close()
        SaveCosting("precost", "ST-911").Close()
        Dim main As New Form With {.IsMdiContainer = True}
        main.Show()
        Dim status As New Target.frmCostingStatus With {.Tag = "C", .MdiParent = main}
        status.Show()
        SetTag(status, "txtstyle", "ST-910,ST-911", "'ST-910','ST-911'")
        Find(Of CheckBox)(status, "CheckBoxImage").Checked = True
        Using boxes As New Dialogs()
            Find(Of Button)(status, "cmdWindows").PerformClick()
            Assert.Empty(boxes.Seen)
        End Using
        Dim grid As Object = status.Controls.Find("GrdDetails", True)(0)
        Dim pictures As New List(Of String)
        For r = 1 To grid.MaxRows
            grid.Row = r : grid.Col = 6
            Dim style As String = grid.Text
            grid.Col = 3
            pictures.Add(style & " " & If(grid.TypePictPicture Is Nothing, "none", grid.TypePictPicture.Width & "x" & grid.TypePictPicture.Height))
        Next
        Assert.Equal({"ST-911 none", "ST-910 40x30"}, pictures)
        main.Close()
    End Sub

End Class
