Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The Admin and Master screens against the server stand-in: each job run through the screen's own
' toolbar and handlers, its result read back through the program's proxy.
<Collection("WovenService")>
Public Class MastersTests
    Implements IClassFixture(Of WovenServiceFixture), IDisposable
    Private ReadOnly Server As WovenServiceFixture

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
    End Sub

    ' Every window a test leaves open (a screen, a report) goes, so the next test starts alone.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            window.Dispose()
        Next
    End Sub

    Private Function Rows(ByVal sql As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(Server.Service().ExecuteQuery(sql)))
        Return If(ds.Tables.Count = 0, New DataTable, ds.Tables(0))
    End Function

    ' Runs the job while a timer answers each message box it shows: Yes where it asks, else OK.
    Private Shared Sub Answering(ByVal owner As Form, ByVal job As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each window As Form In Application.OpenForms
                                       If window Is owner OrElse Not window.Visible OrElse Not window.Modal Then Continue For
                                       Dim buttons = window.Controls.OfType(Of Button)().ToList()
                                       Dim yes = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                       If yes Is Nothing Then yes = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK")
                                       If yes IsNot Nothing Then yes.PerformClick() Else window.Close()
                                       Exit For
                                   Next
                               End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Dispose()
        End Try
    End Sub

    ' A toolbar button clicked as the user clicks it, found by its Tag.
    Private Shared Sub Click(ByVal form As Form, ByVal tag As String)
        Dim bar = CType(form.Controls.Find("tbrGeneral", True)(0), ToolBar)
        Dim button = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = tag)
        Answering(form, Sub() GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(button)}))
    End Sub

    Private Shared Function Field(ByVal form As Form, ByVal name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Opened(Of T As {Form, New})(Optional ByVal tag As String = Nothing) As T
        Dim form As New T
        If tag IsNot Nothing Then form.Tag = tag
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub TheUOMMasterSavesANewUnitAndDeletesIt()
        Dim form = Opened(Of Target.FrmUOMMaster)()
        Click(form, "Add")
        Field(form, "txtUOMCode").Text = "DOZ"
        Field(form, "txtUOMDesc").Text = "Dozen"
        Click(form, "Save")
        Dim saved = Rows("select UOMId, UOMDesc from tblUOMMst where UOMCode = 'DOZ'")
        Assert.Equal("Dozen", saved.Rows(0)("UOMDesc"))
        Field(form, "txtUOMCode").Tag = saved.Rows(0)("UOMId")
        Click(form, "Delete")
        form.Close()
        Assert.Equal(0, Rows("select UOMId from tblUOMMst where UOMCode = 'DOZ'").Rows.Count)
    End Sub
    <Fact>
    Public Sub TheSeasonMasterSavesEditsAndDeletes()
        Dim form = Opened(Of Target.frmCommonMst)("Season")
        Click(form, "Add")
        Field(form, "txt").Text = "SUMMER 27"
        Click(form, "Save")
        Dim id = Rows("select SeasonId from tblSeasonMst where Season = 'SUMMER 27'").Rows(0)(0)
        Click(form, "Edit")
        Field(form, "txt").Text = "SPRING 27"
        Field(form, "txt").Tag = id
        Click(form, "Save")
        Assert.Equal("SPRING 27", Rows("select Season from tblSeasonMst where SeasonId = " & id).Rows(0)(0))
        Field(form, "txt").Text = "SPRING 27"
        Field(form, "txt").Tag = id
        Click(form, "Delete")
        form.Close()
        Assert.Equal(0, Rows("select SeasonId from tblSeasonMst where SeasonId = " & id).Rows.Count)
    End Sub

    <Fact>
    Public Sub TheCompanyMasterSavesACompanyThatItsSearchShowsAgain()
        Dim form = Opened(Of Target.frmMaster)("C")
        Click(form, "Add")
        For Each pair In {"txtName=NORTH MILLS", "txtShortCode=NM", "txtAddr1=12 Mill Road", "txtAddr2=Ward 4", "txtAddr3=Block B", "txtCity=Erode", "txtCountry=India", "txtTel=0424 2233"}
            Field(form, pair.Split("="c)(0)).Text = pair.Split("="c)(1)
        Next
        Click(form, "Save")
        form.Close()
        Dim saved = Rows("select CompanyId, City, Tel from tblCompanyMst where Company = 'NORTH MILLS'")
        Assert.Equal("Erode|0424 2233", saved.Rows(0)("City") & "|" & saved.Rows(0)("Tel"))
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(Server.Service().rCompanyDet(saved.Rows(0)("CompanyId"))))
        Assert.Equal("NM|12 Mill Road", ds.Tables(0).Rows(0)("ShCode") & "|" & ds.Tables(0).Rows(0)("Addr1"))
    End Sub

    ' The user screen sends its options as numbers; they come back as the flags the login reads.
    <Fact>
    Public Sub ANewUserIsSavedWithTheFlagsTheLoginReads()
        Dim form = Opened(Of Target.FrmUsers)()
        Click(form, "Add")
        Field(form, "txtUsercode").Text = "MERCH1"
        Field(form, "txtUserName").Text = "Merchandiser"
        Field(form, "TxtPassword").Text = "m3rch"
        Field(form, "TxtSup1").Tag = 1
        Field(form, "txtSup2").Tag = 1
        Field(form, "TextMailPassword").Text = "mail"
        Field(form, "txtDept").Tag = 0
        Field(form, "txtDesg").Tag = 0
        CType(Field(form, "rdoSample"), RadioButton).Checked = True
        CType(Field(form, "rdoBuyYes"), RadioButton).Checked = True
        Click(form, "Save")
        form.Close()
        Dim user = Rows("select SampDept, PatDept, BuyerLog, Password from tblUserMst where UserCode = 'MERCH1'").Rows(0)
        Assert.Equal("Y|N|Y|m3rch", String.Join("|", user.ItemArray))
    End Sub

    <Fact>
    Public Sub AColorTemplateIsSavedForABuyerAndShownAgain()
        Server.Service().ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer, ShCode) values (71, 'OCEAN WEAR', 'OW')")
        Server.Service().ExecuteQuery("insert into tblColorMst (ColorId, ColorCode, ColorDesc) values (81, 'NVY', 'Navy'), (82, 'RED', 'Red')")
        Dim form = Opened(Of Target.FormColorTemplate)()
        Click(form, "Add")
        Field(form, "txtBuyer").Tag = 71
        Dim grid = CType(Field(form, "grdColors"), AxFPSpreadADO.AxfpSpread)
        For Each pair In {"1=81", "2=82", "3=81"}
            grid.Row = CInt(pair.Split("="c)(0)) : grid.Col = 1 : grid.CellTag = pair.Split("="c)(1)
        Next
        Click(form, "Save")
        Assert.Equal("81,82", String.Join(",", Rows("select ColorId from tblColor_Template_Detail where Color_Template_Id = 71 order by ColorId").Rows.Cast(Of DataRow)().Select(Function(r) r(0))))
        form.Retrieve(71)
        grid.Row = 2 : grid.Col = 2
        Assert.Equal("Red", grid.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ABasicTrimTemplateIsSavedAndReopened()
        Server.Service().ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer, ShCode) values (72, 'RIVER KIDS', 'RK')")
        Server.Service().ExecuteQuery("insert into tblDivMst (DivId, Division) values (73, 'KIDS')")
        Server.Service().ExecuteQuery("insert into tblUOMMst (UOMId, UOMCode, UOMDesc) values (74, 'PCS', 'Pieces')")
        Server.Service().ExecuteQuery("insert into tblTrimMst (TrimId, ItemDesc) values (75, 'Main Label')")
        Dim form = Opened(Of Target.FormBasicTrimsTemplate)()
        Click(form, "Add")
        Field(form, "txtTemplateName").Text = "KIDS BASIC"
        Field(form, "txtBuyer").Tag = 72
        Field(form, "txtDivision").Tag = 73
        Dim grid = CType(Field(form, "grdTrims"), AxFPSpreadADO.AxfpSpread)
        grid.Row = 1
        grid.Col = 1 : grid.CellTag = "75"
        grid.Col = 2 : grid.Text = "1.5"
        grid.Col = 3 : grid.CellTag = "74"
        Click(form, "Save")
        Dim id = Rows("select Basic_Trim_Template_Id from tblBasicTrim_Template where TemplateName = 'KIDS BASIC'").Rows(0)(0)
        form.Retrieve(id)
        Assert.Equal("RIVER KIDS|KIDS", Field(form, "txtBuyer").Text & "|" & Field(form, "txtDivision").Text)
        grid.Row = 1
        Assert.Equal("Main Label|1.500|PCS", String.Join("|", Enumerable.Range(1, 3).Select(Function(c)
                                                                                                    grid.Col = c
                                                                                                    Return grid.Text
                                                                                                End Function)))
        form.Close()
    End Sub
    <Fact>
    Public Sub ASavedCountryShowsInTheCountryPrintAndIsDeleted()
        Dim form = Opened(Of Target.frmCountryMst)()
        Click(form, "Add")
        For Each pair In {"txtCountry=Ruritania", "TxtCurr=RUR", "TxtSymbol=R", "txtExchange=2.5"}
            Field(form, pair.Split("="c)(0)).Text = pair.Split("="c)(1)
        Next
        Click(form, "Save")
        Assert.Equal("RUR|2.5", String.Join("|", Rows("select Curr, Exchange from tblCountryMst where Country = 'Ruritania'").Rows(0).ItemArray))
        Click(form, "Print")
        Dim report = Application.OpenForms.OfType(Of Target.frmReports)().Last()
        Dim view = CType(GetType(Target.frmReports).GetProperty("WebControl", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(report), Control)
        Assert.Contains("Ruritania", view.Controls(0).Text)
        Field(form, "txtCountry").Tag = Rows("select CountryId from tblCountryMst where Country = 'Ruritania'").Rows(0)(0)
        Click(form, "Delete")
        Assert.Equal(0, Rows("select CountryId from tblCountryMst where Country = 'Ruritania'").Rows.Count)
    End Sub
End Class
