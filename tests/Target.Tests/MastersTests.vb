Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The Admin and Master screens against the server stand-in: each job run through the screen's own
' toolbar and handlers, its result read back through the program's proxy.
<Collection("WovenService")>
Public Class MastersTests
    Implements IClassFixture(Of WovenServiceFixture), IDisposable
    ''' <summary>
    ''' xUnit builds one WovenServiceFixture for the whole class and hands it to each test. Rows a
    ''' test writes through Service() stay for later tests, so each test uses its own ids and names,
    ''' and some delete what they added.
    ''' </summary>
    Private ReadOnly Server As WovenServiceFixture

    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so this constructor runs once per
    ''' test and Dispose below follows it.
    ''' </summary>
    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
    End Sub

    ' Every window a test leaves open (a screen, a report) goes, so the next test starts alone.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied to a list first. Disposing a form takes it out of
        ' Application.OpenForms, which would change the collection while the loop walks it.
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            window.Dispose()
        Next
    End Sub

    Private Function Rows(ByVal sql As String) As DataTable
        ' ExecuteQuery answers with XML, and DataSet.ReadXml infers tables from it; the first
        ' inferred table holds the result rows.
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(Server.Service().ExecuteQuery(sql)))
        ' When the XML yields no table, an empty DataTable is returned. Callers can then test
        ' Rows.Count = 0, as the delete checks do, without a null or index error.
        Return If(ds.Tables.Count = 0, New DataTable, ds.Tables(0))
    End Function

    ' Runs the job while a timer answers each message box it shows: Yes where it asks, else OK;
    ' in a help list it picks the first row.
    Private Shared Sub Answering(ByVal owner As Form, ByVal job As Action)
        ' A Windows Forms timer ticks on the UI thread through the message loop. A modal box runs
        ' its own message loop, so ticks keep coming while job is blocked inside ShowDialog or
        ' MsgBox.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each window As Form In Application.OpenForms
                                       ' The screen under test is the owner and is never answered.
                                       ' Only a visible modal window counts, so an open report or
                                       ' a second screen is left alone.
                                       If window Is owner OrElse Not window.Visible OrElse Not window.Modal Then Continue For
                                       If TypeOf window Is Target.frmHelp Then
                                           ' The first row is selected and Enter is sent through
                                           ' the protected OnKeyDown, as when the user picks a
                                           ' row. Items(0) needs the help list to hold at least
                                           ' one row.
                                           Dim list = CType(Field(window, "lstView"), ListView)
                                           list.Items(0).Selected = True
                                           GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {New KeyEventArgs(Keys.Enter)})
                                           ' Each tick answers at most one window and then leaves
                                           ' the loop. Closing a box changes
                                           ' Application.OpenForms, which the loop is walking, so
                                           ' a second box waits for the next tick.
                                           Exit For
                                       End If
                                       ' Only buttons placed directly on the window are looked at,
                                       ' not those inside panels, unlike Dialogs.All.
                                       Dim buttons = window.Controls.OfType(Of Button)().ToList()
                                       ' The mnemonic ampersand is stripped before comparing, so
                                       ' "&Yes" matches "Yes". Yes wins over OK, so a question
                                       ' such as "Continue in Same Mode?" is answered Yes.
                                       Dim yes = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                       If yes Is Nothing Then yes = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK")
                                       ' A window with neither a Yes nor an OK button is closed
                                       ' instead of clicked.
                                       If yes IsNot Nothing Then yes.PerformClick() Else window.Close()
                                       Exit For
                                   Next
                               End Sub
        ' The timer starts before job runs, since the first box may open inside the job's very
        ' first call.
        timer.Start()
        Try
            job()
        Finally
            ' Disposing in Finally stops the ticks even when the job throws, so a leftover timer
            ' doesn't answer boxes from the next test.
            timer.Dispose()
        End Try
    End Sub

    ' A toolbar button clicked as the user clicks it, found by its Tag; Press leaves the boxes it
    ' shows to the caller (Dialogs).
    Private Shared Sub Click(ByVal form As Form, ByVal tag As String)
        ' The screen is passed as owner, so the timer answers only the boxes and help lists the
        ' button opens, never the screen itself.
        Answering(form, Sub() Press(form, tag))
    End Sub

    Private Shared Sub Press(ByVal form As Form, ByVal tag As String)
        ' Find searches nested controls; indexing with (0) throws when the form has no tbrGeneral.
        Dim bar = CType(form.Controls.Find("tbrGeneral", True)(0), ToolBar)
        ' OnButtonClick is protected on ToolBar, so it is called through reflection. It raises
        ' ButtonClick, so the screen's own handler runs with the button found by its Tag, as on a
        ' real click.
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(ToolButton(form, tag))})
    End Sub

    Private Shared Function ToolButton(ByVal form As Form, ByVal tag As String) As ToolBarButton
        ' First throws when no button carries that Tag, so a wrong tag fails the test at once
        ' rather than clicking nothing.
        Return CType(form.Controls.Find("tbrGeneral", True)(0), ToolBar).Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = tag)
    End Function

    ' The screen opened on the records that the SQL adds, and Search clicked.
    Private Function Searched(Of T As {Form, New})(ByVal tag As String, ByVal ParamArray seeds() As String) As T
        ' The seed statements run in order before the screen opens, so the screen's Load already
        ' sees them.
        For Each statement In seeds
            Server.Service().ExecuteQuery(statement)
        Next
        Dim form = Opened(Of T)(tag)
        ' The button tagged "Help" is the screen's Search. Answering picks the first row of the
        ' help list it opens, so the seeded record has to be the first row listed.
        Click(form, "Help")
        Return form
    End Function

    ' The text of the HTML report the last print opened.
    Private Shared Function Printed() As String
        ' OfType keeps the order of Application.OpenForms, so Last is the report window opened
        ' most recently.
        Dim report = Application.OpenForms.OfType(Of Target.frmReports)().Last()
        ' WebControl is not public on frmReports and is read through reflection; the Text of its
        ' first child control is taken as the report.
        Dim view = CType(GetType(Target.frmReports).GetProperty("WebControl", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(report), Control)
        Return view.Controls(0).Text
    End Function

    Private Shared Function Field(ByVal form As Form, ByVal name As String) As Control
        ' Takes the first control with that name anywhere in the form's nesting and throws when
        ' there is none.
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Opened(Of T As {Form, New})(Optional ByVal tag As String = Nothing) As T
        Dim form As New T
        ' The Tag is set before Show because the first Show raises Load. Screens such as
        ' frmCommonMst are opened with their Tag ("Season", "Count Construction") already set.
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
        ' Delete is given the saved unit through the code box's Tag, which the test fills with the
        ' UOMId read back.
        Field(form, "txtUOMCode").Tag = saved.Rows(0)("UOMId")
        Click(form, "Delete")
        form.Close()
        Assert.Equal(0, Rows("select UOMId from tblUOMMst where UOMCode = 'DOZ'").Rows.Count)
    End Sub
    <Fact>
    Public Sub TheSeasonMasterSavesEditsAndDeletes()
        ' The Tag picks which common master the screen works on; with "Season" the test reads and
        ' writes tblSeasonMst.
        Dim form = Opened(Of Target.frmCommonMst)("Season")
        Click(form, "Add")
        Field(form, "txt").Text = "SUMMER 27"
        Click(form, "Save")
        ' The new row's id is read back by name so the edit and the delete can name that row.
        Dim id = Rows("select SeasonId from tblSeasonMst where Season = 'SUMMER 27'").Rows(0)(0)
        Click(form, "Edit")
        Field(form, "txt").Text = "SPRING 27"
        ' The id goes into the box's Tag with the new text, so Save is given the row to update.
        ' The assert then checks that this id's row holds SPRING 27.
        Field(form, "txt").Tag = id
        Click(form, "Save")
        Assert.Equal("SPRING 27", Rows("select Season from tblSeasonMst where SeasonId = " & id).Rows(0)(0))
        ' Text and Tag are set again before Delete, handing it the same record.
        Field(form, "txt").Text = "SPRING 27"
        Field(form, "txt").Tag = id
        Click(form, "Delete")
        form.Close()
        Assert.Equal(0, Rows("select SeasonId from tblSeasonMst where SeasonId = " & id).Rows.Count)
    End Sub

    <Fact>
    Public Sub TheCompanyMasterSavesACompanyThatItsSearchShowsAgain()
        ' Tag "C" opens frmMaster on companies; "B" opens it on buyers further down.
        Dim form = Opened(Of Target.frmMaster)("C")
        Click(form, "Add")
        ' Each pair is "control name=text" split at '='. For "txtTel=0424 2233", txtTel gets "0424
        ' 2233"; a value holding '=' would be cut at that sign.
        For Each pair In {"txtName=NORTH MILLS", "txtShortCode=NM", "txtAddr1=12 Mill Road", "txtAddr2=Ward 4", "txtAddr3=Block B", "txtCity=Erode", "txtCountry=India", "txtTel=0424 2233"}
            Field(form, pair.Split("="c)(0)).Text = pair.Split("="c)(1)
        Next
        Click(form, "Save")
        form.Close()
        ' The company is read back from its table by name. It is then read once more through
        ' rCompanyDet, the proxy call the program uses, which must give the short code and first
        ' address line.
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
        ' Both supervisors, the department and the designation are given as ids put straight into
        ' the Tags, not as typed text.
        Field(form, "TxtSup1").Tag = 1
        Field(form, "txtSup2").Tag = 1
        Field(form, "TextMailPassword").Text = "mail"
        Field(form, "txtDept").Tag = 0
        Field(form, "txtDesg").Tag = 0
        ' rdoSample and rdoBuyYes are expected to come back as SampDept Y, PatDept N and BuyerLog
        ' Y.
        CType(Field(form, "rdoSample"), RadioButton).Checked = True
        CType(Field(form, "rdoBuyYes"), RadioButton).Checked = True
        Click(form, "Save")
        form.Close()
        Dim user = Rows("select SampDept, PatDept, BuyerLog, Password from tblUserMst where UserCode = 'MERCH1'").Rows(0)
        ' ItemArray follows the select list, so the expected text reads
        ' SampDept|PatDept|BuyerLog|Password, with the password as typed.
        Assert.Equal("Y|N|Y|m3rch", String.Join("|", user.ItemArray))
    End Sub

    ' A user saved with no department or designation picked.
    <Fact>
    Public Sub AUserWithoutDepartmentOrDesignationIsSaved()
        Dim form = Opened(Of Target.FrmUsers)()
        Click(form, "Add")
        For Each pair In {"txtUsercode=STORE1", "txtUserName=Store keeper", "TxtPassword=st0re", "TextMailPassword=mail"}
            Field(form, pair.Split("="c)(0)).Text = pair.Split("="c)(1)
        Next
        ' Only the supervisors' Tags are filled; the department and designation Tags are left
        ' unset, which is the case under test.
        Field(form, "TxtSup1").Tag = 1
        Field(form, "txtSup2").Tag = 1
        Click(form, "Save")
        ' The screen is left open; the class's Dispose closes it after the test.
        Assert.Equal("Store keeper", Rows("select UserName from tblUserMst where UserCode = 'STORE1'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub AColorTemplateIsSavedForABuyerAndShownAgain()
        Server.Service().ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer, ShCode) values (71, 'OCEAN WEAR', 'OW')")
        Server.Service().ExecuteQuery("insert into tblColorMst (ColorId, ColorCode, ColorDesc) values (81, 'NVY', 'Navy'), (82, 'RED', 'Red')")
        Dim form = Opened(Of Target.FormColorTemplate)()
        Click(form, "Add")
        Field(form, "txtBuyer").Tag = 71
        Dim grid = CType(Field(form, "grdColors"), AxFPSpreadADO.AxfpSpread)
        ' Each pair is "grid row=color id", with the id put in column 1's CellTag. Rows 1 and 3
        ' both name color 81.
        For Each pair In {"1=81", "2=82", "3=81"}
            grid.Row = CInt(pair.Split("="c)(0)) : grid.Col = 1 : grid.CellTag = pair.Split("="c)(1)
        Next
        Click(form, "Save")
        ' The detail is stored under the buyer's id 71 as template id. Color 81, named twice in
        ' the grid, comes back once, giving "81,82".
        Assert.Equal("81,82", String.Join(",", Rows("select ColorId from tblColor_Template_Detail where Color_Template_Id = 71 order by ColorId").Rows.Cast(Of DataRow)().Select(Function(r) r(0))))
        ' Retrieve reloads the template by that id. Row 2 held color 82, so its column 2 must show
        ' Red, the color's description.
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
        ' In row 1, column 1 holds the trim id in CellTag, column 2 the quantity as text, and
        ' column 3 the unit id in CellTag.
        Dim grid = CType(Field(form, "grdTrims"), AxFPSpreadADO.AxfpSpread)
        grid.Row = 1
        grid.Col = 1 : grid.CellTag = "75"
        grid.Col = 2 : grid.Text = "1.5"
        grid.Col = 3 : grid.CellTag = "74"
        Click(form, "Save")
        Dim id = Rows("select Basic_Trim_Template_Id from tblBasicTrim_Template where TemplateName = 'KIDS BASIC'").Rows(0)(0)
        ' Retrieve is given the id the save created, read back by template name.
        form.Retrieve(id)
        Assert.Equal("RIVER KIDS|KIDS", Field(form, "txtBuyer").Text & "|" & Field(form, "txtDivision").Text)
        grid.Row = 1
        ' Each lambda sets grid.Col before reading Text, so the reads go through columns 1 to 3 in
        ' order. The quantity typed as 1.5 must read 1.500, and the ids must show as the trim and
        ' unit names.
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
        ' Curr comes back as typed, and the exchange typed as 2.5 reads back as 2.5 in the XML
        ' text.
        Assert.Equal("RUR|2.5", String.Join("|", Rows("select Curr, Exchange from tblCountryMst where Country = 'Ruritania'").Rows(0).ItemArray))
        ' Print opens a frmReports window, and Printed reads the newest one.
        Click(form, "Print")
        Assert.Contains("Ruritania", Printed())
        ' The saved id is put in the country box's Tag, so Delete is given the saved record.
        Field(form, "txtCountry").Tag = Rows("select CountryId from tblCountryMst where Country = 'Ruritania'").Rows(0)(0)
        Click(form, "Delete")
        Assert.Equal(0, Rows("select CountryId from tblCountryMst where Country = 'Ruritania'").Rows.Count)
    End Sub
    <Fact>
    Public Sub TheParametersOfACompanyAreSavedAndShownAgain()
        Dim form = Opened(Of Target.frmParameters)()
        ' Company 1 is given through the company box's Tag; the saved row is then looked up by
        ' CompanyId 1.
        Field(form, "tbcompany").Tag = 1
        Field(form, "tbfpod").Text = "12"
        Field(form, "tbfc").Text = "FB"
        Click(form, "Save")
        Assert.Equal("12|FB", String.Join("|", Rows("select FabPoDays, FabCode from tblParameters where CompanyId = 1").Rows(0).ItemArray))
        ' A second screen is opened and DisplayDetails is called for company 1, so the values
        ' shown come from the table, not from the first screen's boxes.
        Dim again = Opened(Of Target.frmParameters)()
        Field(again, "tbcompany").Tag = 1
        again.DisplayDetails()
        Assert.Equal("12|FB", Field(again, "tbfpod").Text & "|" & Field(again, "tbfc").Text)
    End Sub
    ' The small masters: a new record typed in and saved through the screen's toolbar is in its table.
    <Theory>
    <InlineData("Frmtaxmst", "txtTaxName=VAT 5;TxtTaxPer=5;TxtSurPer=1", "select TaxPer || '/' || SurPer from tblTaxMst where TaxName = 'VAT 5'", "5.0/1.0")>
    <InlineData("frmTrimCategoryMaster", "txtCategory=LABELS", "select count(*) from tblCatMst where CatDesc = 'LABELS'", "1")>
    <InlineData("frmColorMst", "txtColorCode=OLV;txtColorDesc=Olive", "select ColorDesc from tblColorMst where ColorCode = 'OLV'", "Olive")>
    <InlineData("FrmDepartmetMst", "txtDescription=MERCHANDISING", "select count(*) from tblDepartmentMst where Description = 'MERCHANDISING'", "1")>
    <InlineData("FrmDesignationMst", "txtDescription=MANAGER", "select count(*) from tblDesignationMst where Description = 'MANAGER'", "1")>
    <InlineData("FrmSalesCountry_Mst", "txtSalesCountryHelp=NORWAY", "select Active from tblSalesCountryMst where CountryName = 'NORWAY'", "Y")>
    Public Sub ASmallMasterSavesANewRecord(ByVal screen As String, ByVal fields As String, ByVal check As String, ByVal expected As String)
        ' The type is looked up by name in the program's assembly with "Target." in front. The
        ' last True ignores case, and the True before it makes a misspelt screen throw and fail
        ' the test.
        Dim form = CType(Activator.CreateInstance(GetType(Target.frmMaster).Assembly.GetType("Target." & screen, True, True)), Form)
        form.Show()
        Click(form, "Add")
        ' The fields string is split at ';' into pairs, and each pair at '='. "txtTaxName=VAT
        ' 5;TxtTaxPer=5;TxtSurPer=1" fills three boxes.
        For Each pair In fields.Split(";"c)
            Field(form, pair.Split("="c)(0)).Text = pair.Split("="c)(1)
        Next
        Click(form, "Save")
        ' Each check query returns one value, read as text. For the tax master, 5 and 1 are stored
        ' as real numbers, and || joins them into "5.0/1.0".
        Assert.Equal(expected, CStr(Rows(check).Rows(0)(0)))
    End Sub
    <Fact>
    Public Sub TermsAndConditionsOfACompanyAreSavedAndLoadedAgain()
        Dim form = Opened(Of Target.frmInstructions)("Purchase")
        Field(form, "txtCompany").Tag = 1
        Dim grid = CType(Field(form, "grdFabDetails"), AxFPSpread.AxvaSpread)
        ' Two terms are typed into rows 1 and 2 of column 1. With the "Purchase" Tag they are
        ' saved with Ind 'FP', in SLNO order, as the check query reads them.
        grid.Row = 1 : grid.Col = 1 : grid.Text = "Payment within 60 days"
        grid.Row = 2 : grid.Col = 1 : grid.Text = "Shade band to be approved"
        Click(form, "Save")
        Assert.Equal("Payment within 60 days|Shade band to be approved", String.Join("|", Rows("select Description from tblTermsAndcond where CompanyId = 1 and Ind = 'FP' order by SLNO").Rows.Cast(Of DataRow)().Select(Function(r) r(0))))
        Dim again = Opened(Of Target.frmInstructions)("Purchase")
        ' LoadTermsAndCond is private, so it is called through reflection on a fresh screen with
        ' company 1 as a Long. The grid then shows only what was loaded from the table.
        GetType(Target.frmInstructions).GetMethod("LoadTermsAndCond", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(again, {1L})
        Dim shown = CType(Field(again, "grdFabDetails"), AxFPSpread.AxvaSpread)
        shown.Row = 2 : shown.Col = 1
        Assert.Equal("Shade band to be approved", shown.Text)
    End Sub
    ' Dates as the program reads and writes them, day/month/year (./start runs it in en_GB, whose
    ' week starts on Monday), and the day's own weekday.
    <Fact>
    Public Sub AHolidayOfThisYearIsSavedAndListedAgain()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The culture is set to en-GB so ToShortDateString gives day/month/year, the order the
        ' screen reads. The old culture is put back in Finally so later tests are unaffected.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Dim form = Opened(Of Target.FrmHolidayMst)()
            ' Edit and then btnColorAdd give the grid a row to type into.
            Click(form, "Edit")
            CType(Field(form, "btnColorAdd"), Button).PerformClick()
            Dim grid = CType(Field(form, "grddetails"), AxFPSpreadADO.AxfpSpread)
            ' Day 25 of month 12 keeps day and month from being mixed up: typed in en-GB it reads
            ' 25/12/ followed by the current year.
            Dim day = New Date(Today.Year, 12, 25)
            grid.Row = 1
            grid.Col = 1 : grid.Text = day.ToShortDateString()
            grid.Col = 3 : grid.Text = "Christmas"
            Click(form, "Save")
            ' The date typed day/month/year is stored as yyyy-MM-dd text, which shows the day and
            ' month weren't swapped on the way in.
            Assert.Equal(day.ToString("yyyy-MM-dd"), Rows("select HoliDt from TblPayHolidayMst where HoliName = 'Christmas'").Rows(0)(0))
            Dim again = Opened(Of Target.FrmHolidayMst)()
            Dim shown = CType(Field(again, "grddetails"), AxFPSpreadADO.AxfpSpread)
            shown.Row = 1 : shown.Col = 1
            ' The reopened screen shows the date as dd/MM/yyyy, and column 2 shows its weekday
            ' name in en-GB, such as Friday.
            Assert.Equal(day.ToString("dd/MM/yyyy"), shown.Text)
            shown.Col = 2
            Assert.Equal(day.ToString("dddd"), shown.Text)
            shown.Col = 3
            Assert.Equal("Christmas", shown.Text)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub
    ' A user's buyers: the ticked ones are kept and come back ticked.
    <Fact>
    Public Sub TheBuyersTickedForAUserAreKeptAndTickedAgain()
        Server.Service().ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer, ShCode) values (61, 'ALPHA KNITS', 'AK'), (62, 'BETA MODE', 'BM')")
        Dim form = Opened(Of Target.FrmBuyerLog)()
        ' User 1 is given through the user name box's Tag. The private ReadRecords is then called
        ' through reflection with the same id as a Long to load that user's buyers.
        Field(form, "txtUserName").Tag = 1
        Dim read = GetType(Target.FrmBuyerLog).GetMethod("ReadRecords", BindingFlags.NonPublic Or BindingFlags.Instance)
        read.Invoke(form, {1L})
        Dim list = CType(Field(form, "LStBuyer"), ListView)
        ' Only the second listed row is ticked, and Save is expected to keep buyer 62 alone.
        list.Items(1).Checked = True
        Click(form, "Save")
        Assert.Equal("62", String.Join(",", Rows("select BuyerId from tblBuyerLog where UserId = 1").Rows.Cast(Of DataRow)().Select(Function(r) r(0))))
        ' The Tag is set again before the second read, so ReadRecords loads the saved ticks for
        ' user 1 into the same list.
        Field(form, "txtUserName").Tag = 1
        read.Invoke(form, {1L})
        ' Listed by name: ALPHA KNITS first, BETA MODE second, the only one ticked.
        Assert.True(list.Items(1).Checked)
        Assert.Equal(1, list.Items.Cast(Of ListViewItem)().Count(Function(i) i.Checked))
    End Sub
    ' "Selected only" right after a user's buyers load lists the buyer ticked, and Save keeps it.
    <Fact>
    Public Sub TheSelectedOnlyViewListsTheTickedBuyerAndSaveKeepsIt()
        Server.Service().ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer, ShCode) values (64, 'EPSILON LINE', 'EL'), (65, 'ZETA CLOTH', 'ZC')")
        Dim form = Opened(Of Target.FrmBuyerLog)()
        ' User 2 is used here so the ticks saved for user 1 don't mix in.
        Field(form, "txtUserName").Tag = 2
        GetType(Target.FrmBuyerLog).GetMethod("ReadRecords", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {2L})
        Dim list = CType(Field(form, "LStBuyer"), ListView)
        ' ZETA CLOTH is found by the name in SubItems(2), wherever it sorts, and ticked.
        list.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(2).Text = "ZETA CLOTH").Checked = True
        CType(Field(form, "chkView"), CheckBox).Checked = True
        ' With "Selected only" on, the listed rows are read at SubItems(4); only the ticked buyer
        ' may remain.
        Assert.Equal("ZETA CLOTH", String.Join(",", list.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(4).Text)))
        Click(form, "Save")
        ' Save after the view switch must still store buyer 65, and only it, for user 2.
        Assert.Equal("65", String.Join(",", Rows("select BuyerId from tblBuyerLog where UserId = 2").Rows.Cast(Of DataRow)().Select(Function(r) r(0))))
    End Sub
    <Fact>
    Public Sub TheConnectionScreenShowsTheServersDatabase()
        Dim form = Opened(Of Target.ConnectionInformations)()
        ' The labels must show the server's database file, whose name ends in .db, and connection
        ' pooling off.
        Assert.EndsWith(".db", Field(form, "LabelServer").Text)
        Assert.Equal("False", Field(form, "LabelPooling").Text)
    End Sub
    <Fact>
    Public Sub ASizeTypedInIsSavedAndListedAgain()
        Dim form = Opened(Of Target.FrmSizeMst)()
        ' No Add is pressed: a size typed on the freshly opened screen is saved as a new one.
        Field(form, "txtSize").Text = "XXL"
        Click(form, "Save")
        Assert.Equal(1, Rows("select count(*) from tblSizeMst where Sizes = 'XXL'").Rows(0)(0))
        Dim again = Opened(Of Target.FrmSizeMst)()
        ' The size's place in the list depends on what other tests saved, so every row's column 2
        ' is collected and searched.
        Dim grid = CType(Field(again, "grddetails"), AxFPSpreadADO.AxfpSpread)
        Dim shown As New List(Of String)
        For r = 1 To grid.MaxRows
            grid.Row = r : grid.Col = 2
            shown.Add(grid.Text)
        Next
        Assert.Contains("XXL", shown)
    End Sub
    ' A size picked from the list by a double click and changed is saved in its place, not added.
    <Fact>
    Public Sub ASizePickedFromTheListIsChangedInPlace()
        Server.Service().ExecuteQuery("insert into tblSizeMst (Sizes, SizeSlno) values ('S-61', 61)")
        Dim form = Opened(Of Target.FrmSizeMst)()
        Dim grid = CType(Field(form, "grddetails"), AxFPSpreadADO.AxfpSpread)
        ' The loop assigns grid.Row before r moves on, so when it stops, grid.Row is the row
        ' holding S-61.
        Dim r = 1
        grid.Col = 2
        Do
            grid.Row = r : r += 1
        Loop Until grid.Text = "S-61"
        ' Setting the active cell and calling the private DblClick handler with column 2 and that
        ' row act as the user's double click, loading the size into txtSize.
        grid.SetActiveCell(2, grid.Row)
        GetType(Target.FrmSizeMst).GetMethod("grddetails_DblClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {grid, New AxFPSpreadADO._DSpreadEvents_DblClickEvent(2, grid.Row)})
        Field(form, "txtSize").Text = "S-62"
        Click(form, "Save")
        ' S-61 must be gone and S-62 present once, so the row was updated rather than added beside
        ' the old one.
        Assert.Equal("0|1", Rows("select count(*) from tblSizeMst where Sizes = 'S-61'").Rows(0)(0) & "|" & Rows("select count(*) from tblSizeMst where Sizes = 'S-62'").Rows(0)(0))
    End Sub
    ' The process master keeps an unsaved entry for the next opening, and clears it on save.
    <Fact>
    Public Sub AProcessIsSavedAndTheUnsavedEntryCleared()
        Dim form = Opened(Of Target.frmProcessMst)()
        ' Every box of the process is filled, with each allowance set to 2, before Save.
        For Each pair In {"txtProcess=DYEING", "txtShCode=DYE", "txtPoAllow=2", "txtRecAllow=2", "txtIssueAllow=2", "txtSpecName=Dye Spec", "txtPoName=Dye PO", "txtQcName=Dye QC", "txtRecName=Dye Rec", "txtRetName=Dye Ret", "txtIssueName=Dye Iss"}
            Field(form, pair.Split("="c)(0)).Text = pair.Split("="c)(1)
        Next
        Click(form, "Save")
        Assert.Equal("DYE|2", String.Join("|", Rows("select ShCode, POAllow from tblProcessMst where Process = 'DYEING'").Rows(0).ItemArray))
        ' After Save, no restore snapshot may contain the process name.
        Assert.Equal(0, Rows("select Snapshot from tblRestore where Snapshot like '%DYEING%'").Rows.Count)
    End Sub
    ' An entry left unsaved in add mode comes back on the next opening with its garment type, and
    ' is saved with it.
    <Fact>
    Public Sub AnUnsavedProcessComesBackWithItsGarmentType()
        Dim form = Opened(Of Target.frmProcessMst)()
        For Each pair In {"txtProcess=WASHING", "txtShCode=WSH", "txtSpecName=W Spec", "txtPoName=W PO", "txtQcName=W QC", "txtRecName=W Rec", "txtRetName=W Ret", "txtIssueName=W Iss"}
            Field(form, pair.Split("="c)(0)).Text = pair.Split("="c)(1)
        Next
        ' OptWoven is checked before SaveRestore writes the unsaved entry.
        CType(Field(form, "OptWoven"), RadioButton).Checked = True
        ' SaveRestore is called directly, as leaving the screen unsaved would call it. The second
        ' screen opened next is expected to load the entry back.
        form.SaveRestore()
        Dim again = Opened(Of Target.frmProcessMst)()
        Click(again, "Save")
        ' Saving the second screen without touching it must store GarmentType W, the woven choice
        ' carried in the snapshot.
        Assert.Equal("W", Rows("select GarmentType from tblProcessMst where Process = 'WASHING'").Rows(0)(0))
    End Sub
    <Fact>
    Public Sub ACountryMappedToABuyerIsSavedAndListedAgain()
        Server.Service().ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer, ShCode) values (63, 'GAMMA WEAR', 'GW')")
        Dim form = Opened(Of Target.FrmCountryMapping)()
        Click(form, "Edit")
        ' Edit and then btnColorAdd append a grid row, so grid.MaxRows is that new last row.
        CType(Field(form, "btnColorAdd"), Button).PerformClick()
        Dim grid = CType(Field(form, "grddetails"), AxFPSpreadADO.AxfpSpread)
        grid.Row = grid.MaxRows
        ' Column 1 takes the buyer's name as Text and its id 63 in CellTag.
        grid.Col = 1 : grid.Text = "GAMMA WEAR" : grid.CellTag = "63"
        grid.Col = 2 : grid.Text = "Norway"
        Click(form, "Save")
        Assert.Equal("Norway", Rows("select Country from TblCountryMapping where BuyerId = 63").Rows(0)(0))
        Dim again = Opened(Of Target.FrmCountryMapping)()
        Dim shown = CType(Field(again, "grddetails"), AxFPSpreadADO.AxfpSpread)
        shown.Row = 1 : shown.Col = 1
        Assert.Equal("GAMMA WEAR", shown.Text)
        ' A row the server refuses is shown as the error, not as "Records Added", and the grid keeps
        ' it to be saved again.
        Server.Service().ExecuteQuery("create trigger RefuseAtlantis before insert on TblCountryMapping when new.Country = 'Atlantis' begin select raise(abort, 'refused'); end")
        ' The trigger created above aborts any insert whose Country is Atlantis; the reopened
        ' screen's row is changed to that value.
        Click(again, "Edit")
        shown.Row = 1 : shown.Col = 2 : shown.Text = "Atlantis"
        Using boxes As New Dialogs()
            ' Press is used instead of Click, so Dialogs answers the boxes and records each one.
            ' Its Seen entries read "caption: text", which is why EndsWith is used.
            Press(again, "Save")
            Assert.DoesNotContain(boxes.Seen, Function(m) m.EndsWith("Records Added"))
        End Using
        shown.Row = 1 : shown.Col = 2
        ' After the refused save, the cell must still read Atlantis.
        Assert.Equal("Atlantis", shown.Text)
    End Sub
    ' The trim master reads the new item's number from bTrimSave; any other answer it shows as an
    ' error instead of "Record Saved".
    <Fact>
    Public Sub ANewTrimIsSavedAndGetsItsItemNumber()
        Server.Service().ExecuteQuery("insert into tblUOMMst (UOMId, UOMCode, UOMDesc) values (76, 'GRS', 'Gross')")
        Dim form = Opened(Of Target.frmTrimMst)()
        Field(form, "txtitemdesc").Text = "COLLAR STAY"
        ' Both unit boxes get the code as Text and id 76 as Tag.
        Field(form, "txtUOM").Text = "GRS" : Field(form, "txtUOM").Tag = 76
        Field(form, "txtRateUOM").Text = "GRS" : Field(form, "txtRateUOM").Tag = 76
        ' Dialogs answers the first box OK and the second No; any later box gets OK or its first
        ' button.
        Using boxes As New Dialogs("OK", "No")
            Press(form, "Save")
            ' Seen is checked before the Using ends, since Dispose only stops Dialogs' timer.
            Assert.Contains(boxes.Seen, Function(m) m.EndsWith("Record Saved"))
        End Using
        ' Exactly one trim row may carry the description.
        Assert.Equal(1, Rows("select TrimId from tblTrimMst where ItemDesc = 'COLLAR STAY'").Rows.Count)
    End Sub
    ' A trim the master already holds is refused ("EX" and its number); the user code box goes back
    ' to what was typed, so the next save doesn't add the company's code prefix twice.
    <Fact>
    Public Sub ARefusedTrimLeavesTheUserCodeAsTyped()
        ' The existing trim is seeded with TypeId 0 and a blank size, color and style; the screen
        ' is expected to refuse the new one typed with the same description.
        Server.Service().ExecuteQuery("insert into tblTrimMst (TrimId, TypeId, ItemDesc, ItSize, ItColor, ItStyle) values (77, 0, 'TAB COLLAR', '', '', '')")
        Dim form = Opened(Of Target.frmTrimMst)()
        Field(form, "txtitemdesc").Text = "TAB COLLAR" : Field(form, "txtUserCode").Text = "TC"
        Field(form, "txtUOM").Tag = 76 : Field(form, "txtRateUOM").Tag = 76
        Using boxes As New Dialogs("OK")
            Press(form, "Save")
            ' The refusal text ends in EX followed by the existing TrimId, here EX77.
            Assert.Contains(boxes.Seen, Function(m) m.EndsWith("EX77"))
        End Using
        ' After the refusal, the user code box must hold TC exactly as typed.
        Assert.Equal("TC", Field(form, "txtUserCode").Text)
    End Sub
    ' Search (the help list) finds what the screens saved; each record comes back whole.
    <Fact>
    Public Sub ASalesCountryFoundBySearchIsEdited()
        ' Searched is given no Tag. The seeded AUSTRIA must be the first row of the help list,
        ' since that is the row picked.
        Dim form = Searched(Of Target.FrmSalesCountry_Mst)(Nothing, "insert into tblSalesCountryMst (CountryId, CountryName, Active) values (52, 'AUSTRIA', 'Y')")
        Assert.Equal("AUSTRIA", Field(form, "txtSalesCountryHelp").Text)
        Click(form, "Edit")
        ' The name is changed in Edit, and the save must update the row with id 52.
        Field(form, "txtSalesCountryHelp").Text = "AUSTRIA (AT)"
        Click(form, "Save")
        Assert.Equal("AUSTRIA (AT)", Rows("select CountryName from tblSalesCountryMst where CountryId = 52").Rows(0)(0))
    End Sub
    ' A buyer saved as its own group (Same as Buyer), though the screen doesn't know its number yet.
    <Fact>
    Public Sub ABuyerSavedAsItsOwnGroupIsFoundWithItsAgentGroupDaysAndCountries()
        Server.Service().ExecuteQuery("insert into tblGenMst (AccId, AccName, AccType, ShCode) values (93, 'SEA AGENTS', 'A', 'SA')")
        Server.Service().ExecuteQuery("insert into tblSalesCountryMst (CountryId, CountryName) values (94, 'BELGIUM')")
        Dim form = Opened(Of Target.frmMaster)("B")
        Click(form, "Add")
        For Each pair In {"txtName=DELTA WEAR", "txtShortCode=DW", "txtAddr1=1 Rue de Lille", "txtAddr2=Nord", "txtAddr3=Lille", "txtCity=Lille", "txtCountry=France", "TxtLeadDays=7"}
            Field(form, pair.Split("="c)(0)).Text = pair.Split("="c)(1)
        Next
        ' The agent is given as id 93 in txtType's Tag, matching the seeded account of AccType
        ' 'A'.
        Field(form, "txtType").Tag = 93
        ' ChkBuyerGrp makes the buyer its own group before Save has given it a BuyerId.
        CType(Field(form, "ChkBuyerGrp"), CheckBox).Checked = True
        Dim grid = CType(Field(form, "GridDetails"), AxFPSpreadADO.AxfpSpread)
        ' One sales-country row shows BELGIUM, with its id 94 in CellTag.
        grid.MaxRows = 1 : grid.Row = 1 : grid.Col = 1 : grid.Text = "BELGIUM" : grid.CellTag = "94"
        Click(form, "Save")
        ' The global buyer list becomes "(id)" of the buyer just saved, the form the buyer lookups
        ' read, so the Search that follows can list it.
        Target.modCommon.gblUserDet.strBuyerIds = "(" & Rows("select BuyerId from tblBuyerMst where Buyer = 'DELTA WEAR'").Rows(0)(0) & ")"
        Click(form, "Help")
        ' Search must bring back the agent's name, the buyer itself as its group, and the lead
        ' days 7.
        Assert.Equal("SEA AGENTS|DELTA WEAR|7", Field(form, "txtType").Text & "|" & Field(form, "TxtBuyerGrp").Text & "|" & Field(form, "TxtLeadDays").Text)
        grid.Row = 1 : grid.Col = 1
        Assert.Equal("BELGIUM", grid.Text)
        ' Delete is expected to show for the buyer found.
        Assert.True(ToolButton(form, "Delete").Visible)
    End Sub
    ' Delete shows for a country that nothing refers to, though a buyer's sales country has its number.
    <Fact>
    Public Sub ACountryNothingUsesCanBeDeleted()
        ' The country is seeded together with a tblcountryDtl row for buyer 1 that carries its id
        ' 51.
        Dim form = Searched(Of Target.frmCountryMst)(Nothing, "insert into tblCountryMst (CountryId, Country, Curr) values (51, 'Andorra', 'EUR')",
                                                     "insert into tblcountryDtl (BuyerId, CountryId) values (1, 51)")
        Assert.Equal("Andorra", Field(form, "txtCountry").Text)
        ' Delete must still show once the search has loaded Andorra.
        Assert.True(ToolButton(form, "Delete").Visible)
    End Sub
    <Fact>
    Public Sub TheWovenGarmentPrintListsOnlyWovenGarments()
        ' One garment of Type W and one of Type K are seeded.
        Server.Service().ExecuteQuery("insert into tblGarmentMst (GarmentId, Garment, Type) values (95, 'OXFORD SHIRT', 'W'), (96, 'POLO TEE', 'K')")
        Dim form = Opened(Of Target.frmGarmentMst)()
        ' OptWov chooses the woven print before Print; only the Type W garment may appear in the
        ' report.
        CType(Field(form, "OptWov"), RadioButton).Checked = True
        Click(form, "Print")
        Assert.Contains("OXFORD SHIRT", Printed())
        Assert.DoesNotContain("POLO TEE", Printed())
    End Sub
    ' A save in New mode is another record, though the screen still holds the one shown before.
    <Fact>
    Public Sub ANewConverterAfterASearchIsAnotherRecord()
        ' Converter 99 from MTR (97) to YDS (98) is seeded and loaded by Search.
        Dim form = Searched(Of Target.FrmUOMConvert)(Nothing, "insert into tblUOMMst (UOMId, UOMCode, UOMDesc) values (97, 'MTR', 'Metre'), (98, 'YDS', 'Yard')",
                                                     "insert into tblUOMConvertMst (UOMConverterId, Base_UOMId, Target_UOMId, ToConvertOpr, ToConvertValue) values (99, 97, 98, '*', 1.0936)")
        Assert.Equal("MTR", Field(form, "TxtBaseUOM").Text)
        Click(form, "Add")
        ' After Add, the units are given as text with their ids in the Tags, the reverse of the
        ' loaded converter.
        Field(form, "TxtBaseUOM").Text = "YDS" : Field(form, "TxtBaseUOM").Tag = 98
        Field(form, "txtTargetUOM").Text = "MTR" : Field(form, "txtTargetUOM").Tag = 97
        Field(form, "txtValue").Text = "0.9144"
        Click(form, "Save")
        ' Ordered by id, "97>98,98>97" means the loaded converter is untouched and the new one was
        ' added after it. The table must hold only these two rows.
        Assert.Equal("97>98,98>97", String.Join(",", Rows("select Base_UOMId || '>' || Target_UOMId from tblUOMConvertMst order by UOMConverterId").Rows.Cast(Of DataRow)().Select(Function(r) r(0))))
    End Sub
    ' A unit typed in New mode without its lookup has no id: the save is refused, no conversion is kept with unit 0.
    <Fact>
    Public Sub AConverterWithTypedUnitsIsNotSaved()
        Dim form = Opened(Of Target.FrmUOMConvert)()
        Click(form, "Add")
        ' The unit boxes get text only; with their Tags left empty, the screen has no unit ids.
        Field(form, "TxtBaseUOM").Text = "MTR"
        Field(form, "txtTargetUOM").Text = "YDS"
        Field(form, "txtValue").Text = "1.0936"
        Click(form, "Save")
        ' After Save, no converter row may carry unit 0.
        Assert.Equal(0, Rows("select UOMConverterId from tblUOMConvertMst where Base_UOMId = 0 or Target_UOMId = 0").Rows.Count)
    End Sub
    ' A code cleared and typed again in Edit still saves over the unit that was loaded.
    <Fact>
    Public Sub AUOMCodeRetypedInEditUpdatesTheLoadedUnit()
        Server.Service().ExecuteQuery("insert into tblUOMMst (UOMId, UOMCode, UOMDesc) values (93, 'CTN', 'Carton')")
        Dim form = Opened(Of Target.FrmUOMMaster)()
        ' The loaded unit is given as code CTN with UOMId 93 in the Tag.
        Field(form, "txtUOMCode").Text = "CTN" : Field(form, "txtUOMCode").Tag = 93
        Field(form, "txtUOMDesc").Text = "Carton"
        Click(form, "Edit")
        Field(form, "txtUOMCode").Text = ""
        ' Erasing the code goes through the box's protected OnKeyUp with Backspace, so the
        ' screen's KeyUp handler runs as when the user deletes the text.
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Field(form, "txtUOMCode"), {New KeyEventArgs(Keys.Back)})
        Field(form, "txtUOMCode").Text = "CTNS"
        Click(form, "Save")
        ' Only id 93 may match CTN%, so the retyped code updated unit 93 and no new unit was
        ' added.
        Assert.Equal("93", String.Join(",", Rows("select UOMId from tblUOMMst where UOMCode like 'CTN%'").Rows.Cast(Of DataRow)().Select(Function(r) r(0))))
    End Sub
    ' Yes to "Continue in Same Mode?" keeps the saved fabric's fields; the next save is another fabric, with its own item code.
    <Fact>
    Public Sub ASecondFabricInTheSameModeIsAnotherRecord()
        Dim form = Opened(Of Target.frmFabricMst)()
        Click(form, "Add")
        ' Fabric type, content and unit are each given as id 1 in their Tags.
        For Each name In {"txtFabricType", "txtContent", "txtUOM"}
            Field(form, name).Tag = 1
        Next
        Click(form, "Save")
        ' Answering says Yes to "Continue in Same Mode?" after the first Save, so the second Save
        ' runs on the same fields.
        Click(form, "Save")
        ' The row count, the count of distinct ItemCode and the sum of ItemCode = FabId (1 for
        ' each row where they are equal) must all be 2. That means two fabrics, two codes, each
        ' equal to its own id, so the table must be empty before this test.
        Assert.Equal("2|2|2", String.Join("|", Rows("select count(*), count(distinct ItemCode), sum(ItemCode = FabId) from tblFabricMst").Rows(0).ItemArray))
    End Sub
    ' After Save the grid shows every process again, with its days, its dependent process by name,
    ' and a process in use (here in a costing) closed.
    <Fact>
    Public Sub SavedProcessesAreShownAgainWithTheirDaysAndDependents()
        ' CUTTING, with 2 lead days, is seeded and used in costing 1 through tblPreCostProcessDtl,
        ' so it counts as in use.
        Server.Service().ExecuteQuery("insert into tblProdProcessMst (ProdProcessId, ProdName, Type, LeadDays, ProdPurchase, PaidByTorsatra, Slno) values (87, 'CUTTING', 'N', 2, 'N', 'N', 1)")
        Server.Service().ExecuteQuery("insert into tblPreCostProcessDtl (CostNo, ProdProcessId) values (1, 87)")
        Dim form = Opened(Of Target.frmProdPurchase)()
        ' btnColorAdd adds row 2 for STITCHING: column 1 gets 1, column 6 gets 5 days, and column
        ' 7 names CUTTING as its dependent with id 87 in CellTag.
        CType(Field(form, "btnColorAdd"), Button).PerformClick()
        Dim grid = CType(Field(form, "grdDetails"), AxFPSpread.AxvaSpread)
        grid.Row = 2
        grid.Col = 1 : grid.Text = "1"
        grid.Col = 2 : grid.Text = "STITCHING"
        grid.Col = 6 : grid.Text = "5"
        grid.Col = 7 : grid.Text = "CUTTING" : grid.CellTag = "87"
        Click(form, "Save")
        ' shown is lazy, so the cells are read only when ToArray runs inside the assert, after
        ' Save. Each read moves grid.Row and grid.Col.
        Dim shown = Enumerable.Range(1, 2).Select(Function(r) String.Join("|", {1, 2, 6, 7}.Select(Function(c)
                                                                                                  grid.Row = r : grid.Col = c
                                                                                                  Return grid.Text
                                                                                              End Function)))
        ' Row 1 must show Closed for the process in use, and its dependent column must be empty.
        Assert.Equal({"Closed|CUTTING|2|", "1|STITCHING|5|CUTTING"}, shown.ToArray())
    End Sub
    ' Moving a process down with the arrow column takes its code and flags along, so each is saved
    ' against its own process.
    <Fact>
    Public Sub AMovedProcessKeepsItsCodeAndFlags()
        ' PRESSING (PR, paid Y, active Y) and PACKING (PK, N, N) are given Slno 91 and 92, so they
        ' are expected to list in that order.
        Server.Service().ExecuteQuery("insert into tblProdProcessMst (ProdProcessId, ProdName, ProdCode, Type, LeadDays, ProdPurchase, PaidByTorsatra, Active, Slno) values (91, 'PRESSING', 'PR', 'N', 1, 'N', 'Y', 'Y', 91), (92, 'PACKING', 'PK', 'N', 1, 'N', 'N', 'N', 92)")
        Dim form = Opened(Of Target.frmProdPurchase)()
        Dim grid = CType(Field(form, "grdDetails"), AxFPSpread.AxvaSpread)
        grid.Col = 2
        Dim r = 1
        ' The loop stops with grid.Row on the row whose column 2 reads PRESSING.
        Do
            grid.Row = r : r += 1
        Loop Until grid.Text = "PRESSING"
        grid.SetActiveCell(9, grid.Row)
        ' Column 9 is the arrow column; the private click handler is called through reflection for
        ' a click on that row's cell.
        GetType(Target.frmProdPurchase).GetMethod("grdDetails_ClickEvent", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {grid, New AxFPSpread._DSpreadEvents_ClickEvent(9, grid.Row)})
        Click(form, "Save")
        Dim saved = Rows("select ProdName || ProdCode || PaidByTorsatra || Active from tblProdProcessMst where ProdProcessId in (91, 92) order by ProdProcessId")
        ' The rows are deleted before the assert, so they don't stay for other tests even when the
        ' assert fails.
        Server.Service().ExecuteQuery("delete from tblProdProcessMst where ProdProcessId in (91, 92)")
        ' Each expected text is the name, code, paid flag and active flag run together: PRESSING
        ' keeps PR, Y, Y and PACKING keeps PK, N, N.
        Assert.Equal({"PRESSINGPRYY", "PACKINGPKNN"}, saved.Rows.Cast(Of Data.DataRow)().Select(Function(x) CStr(x(0))).ToArray())
    End Sub
    ' The lookups lower-case their whole query; text still compares as SQL Server's does.
    <Fact>
    Public Sub ALookupsLowerCasedQueryStillFindsTheActiveUser()
        ' The built query joins Active='Y' with a Like on 'ADM%'. The first row under order by
        ' UserCode must be ADMIN, so that user has to exist and be active.
        Dim sql = Target.modHelp.QueryValidator("Select UserId, UserCode From tblUserMst Where Active='Y' Order by UserCode", "ADM", "UserCode", 1)
        ' ReturnDatasetFromQuery runs the built text on the server unchanged.
        Dim found = Server.Service().ReturnDatasetFromQuery(sql).Tables(0)
        Assert.Equal("ADMIN", found.Rows(0)("UserCode"))
    End Sub
    ' A new fabric is stored active, as Add ticks its box, so the lookups of active fabrics list it.
    <Fact>
    Public Sub ANewFabricIsSavedActive()
        Dim form = Opened(Of Target.frmFabricMst)()
        Click(form, "Add")
        For Each name In {"txtFabricType", "txtContent", "txtUOM"}
            Field(form, name).Tag = 1
        Next
        Click(form, "Save")
        ' Active is read before the cleanup below and asserted after it, so the table is emptied
        ' even when the value is wrong.
        Dim active = Rows("select Active from tblFabricMst").Rows(0)(0)
        ' ASecondFabricInTheSameModeIsAnotherRecord counts the fabrics its screen saves.
        Server.Service().ExecuteQuery("delete from tblFabricMst")
        Assert.Equal("Y", active)
    End Sub
    ' A count found by search, then edited and saved, keeps its count and its reed and pick once.
    <Fact>
    Public Sub ACountFoundBySearchIsSavedAgainUnchanged()
        ' "Count Construction" opens the common master on counts, and Search loads the seeded
        ' count.
        Dim form = Searched(Of Target.frmCommonMst)("Count Construction", "insert into tblCountMst (CountId, Counts, CntCns, Reed, Pick) values (57, '40x40', '40x40 R132 P72', '132', '72')")
        Click(form, "Edit")
        ' Edit and then Save with nothing changed: CntCns must keep its text without the reed and
        ' pick added a second time.
        Click(form, "Save")
        Assert.Equal("40x40|40x40 R132 P72", String.Join("|", Rows("select Counts, CntCns from tblCountMst where CountId = 57").Rows(0).ItemArray))
        ' Its history row names the count master and the count.
        Assert.Equal("55|Count : 40x40", String.Join("|", Rows("select Form_Id, Transaction_Comments from TblHistory order by rowid desc limit 1").Rows(0).ItemArray))
    End Sub
    ' A garment searched after one with more parts and measurements shows only its own.
    <Fact>
    Public Sub AGarmentSearchedAfterALargerOneShowsOnlyItsOwnComponents()
        ' Components have CType C or M. Garment 65 gets two of each, and garment 66 gets one of
        ' each (COLLAR and CHEST).
        Server.Service().ExecuteQuery("insert into tblComponentMst (ComponentId, Component, CType) values (61, 'COLLAR', 'C'), (62, 'CUFF', 'C'), (63, 'CHEST', 'M'), (64, 'LENGTH', 'M')")
        Server.Service().ExecuteQuery("insert into tblGarmentMst (GarmentId, Garment, Type, DivId) values (65, 'DRESS SHIRT', 'K', 1), (66, 'VEST', 'K', 1)")
        Server.Service().ExecuteQuery("insert into tblGarCompMst (GarmentId, ComponentId, Slno) values (65, 61, 1), (65, 62, 2), (65, 63, 3), (65, 64, 4), (66, 61, 1), (66, 63, 2)")
        Dim form = Opened(Of Target.frmGarmentMst)()
        ' DRESS is searched first, filling both grids with two rows each; VEST's rows must then
        ' replace them.
        Field(form, "txtGarment").Text = "DRESS"
        Click(form, "Help")
        Field(form, "txtGarment").Text = "VEST"
        Click(form, "Help")
        ' grdDetails and grddetails1 are each read down column 1 for every row up to MaxRows.
        Dim shown = {"grdDetails", "grddetails1"}.Select(Function(name)
                                                             Dim grid = CType(Field(form, name), AxFPSpread.AxvaSpread)
                                                             Return String.Join(",", Enumerable.Range(1, grid.MaxRows).Select(Function(r)
                                                                                                                                 grid.Row = r : grid.Col = 1
                                                                                                                                 Return grid.Text
                                                                                                                             End Function))
                                                         End Function)
        ' "COLLAR," means two rows with the second blank. Each grid must show VEST's one name and
        ' nothing left over from DRESS SHIRT, such as CUFF or LENGTH.
        Assert.Equal("COLLAR,|CHEST,", String.Join("|", shown))
    End Sub
End Class
