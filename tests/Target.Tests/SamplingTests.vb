Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The sampling and sample inventory screens against the server stand-in: each job run through the
' screen's own toolbar and methods, the result read back through the program's proxy.
<Collection("WovenService")>
Public Class SamplingTests
    Implements IClassFixture(Of WovenServiceFixture)
    Private ReadOnly Server As WovenServiceFixture

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
        ' The screens write and read dates as dd/MM/yyyy (OSDateFormat), the machine's own format.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
    End Sub

    Private Function Rows(ByVal sql As String) As DataTable
        Dim ds = Target.modCommon.cnvtToDs(ToDocument(Server.Service().ExecuteQuery(sql)))
        Return If(ds.Tables.Count = 0, New DataTable, ds.Tables(0))
    End Function

    Private Shared Function ToDocument(ByVal node As Xml.XmlNode) As Xml.XmlDocument
        Dim doc As New Xml.XmlDocument
        doc.LoadXml(node.OuterXml)
        Return doc
    End Function

    ' Calls a screen's own (private) method, answering Yes or OK to each message box it shows and
    ' picking the first row of each help list; gives back the messages' texts.
    Private Shared Function Run(ByVal screen As Form, ByVal method As String, ByVal ParamArray args() As Object) As List(Of String)
        Return Answering(screen, Sub() screen.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(screen, args))
    End Function

    Private Shared Function Answering(ByVal screen As Form, ByVal action As Action) As List(Of String)
        Dim messages As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each window As Form In Application.OpenForms
                                       If window Is screen OrElse Not window.Visible OrElse Not window.Modal Then Continue For
                                       If TypeOf window Is Target.frmHelp OrElse TypeOf window Is Target.frmHelpmulti Then
                                           ' A help list: its first row picked (ticked in a many-row help) with Enter.
                                           Dim list = CType(window.Controls.Find("lstView", True)(0), ListView)
                                           If TypeOf window Is Target.frmHelpmulti Then list.Items(0).Checked = True
                                           messages.Add(window.Text & ": " & list.Items(0).Text)
                                           list.Items(0).Selected = True
                                           GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {New KeyEventArgs(Keys.Enter)})
                                           Exit For
                                       End If
                                       Dim text = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       messages.Add(If(text Is Nothing, window.Text, CStr(text.GetValue(window))))
                                       For Each button In window.Controls.OfType(Of Button)()
                                           If button.Text.Replace("&", "") = "Yes" OrElse button.Text = "OK" Then button.PerformClick() : Exit For
                                       Next
                                       Exit For
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return messages
    End Function

    ' Presses a toolbar button, found by its tag, as a click on it does.
    Private Shared Function Press(ByVal screen As Form, ByVal tag As String) As List(Of String)
        Dim bar = CType(screen.Controls.Find("tbrGeneral", True)(0), ToolBar)
        Dim button = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = tag)
        Return Run(screen, "tbrGeneral_ButtonClick", bar, New ToolBarButtonClickEventArgs(button))
    End Function

    Private Shared Function Find(ByVal screen As Form, ByVal name As String) As Object
        Return screen.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub SetCell(ByVal grid As Object, ByVal row As Integer, ByVal col As Integer, ByVal text As String, Optional ByVal tag As String = Nothing)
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

    Private Sub AddMasters()
        Dim service = Server.Service()
        service.ExecuteQuery("insert or replace into tblBuyerMst (BuyerId, Buyer) values (71, 'NORDIC WEAR')")
        service.ExecuteQuery("insert or replace into tblSampleTypeMst (STypeId, SampleType) values (72, 'FIT SAMPLE')")
        service.ExecuteQuery("insert or replace into tblGarmentMst (GarmentId, Garment) values (73, 'SHIRT')")
    End Sub

    ' Cut Slip: New, fields and grids filled, Save; the slip is kept with its fabric and garments
    ' and a reopened screen shows them again.
    <Fact>
    Public Sub ACutSlipSavedFromTheScreenIsKeptAndShowsAgainWhenReopened()
        Dim slip = SaveCutSlip("B7", 7001)
        Assert.Equal("71|B7|" & Today.ToString("dd/MM/yyyy"), slip("BuyerId") & "|" & slip("BoxNo") & "|" & slip("SCutslipDate"))
        Dim reopened As New Target.frmCutSlips(CLng(slip("SCutSlipId")))
        Assert.Equal("5001|POPLIN", Cell(reopened.grdFabDetails, 1, 2) & "|" & Cell(reopened.grdFabDetails, 1, 4))
        Assert.Equal("NAVY|M|12|7001", Cell(reopened.GrdAssort, 1, 2) & "|" & Cell(reopened.GrdAssort, 1, 3) & "|" & Cell(reopened.GrdAssort, 1, 4) & "|" & Cell(reopened.GrdAssort, 1, 5))
        ' Its label shows the slip's QR code, written where the user may write.
        reopened.txtCutSlipNo.Tag = slip("SCutSlipId")
        Press(reopened, "Print")
        CloseViewers()
        Assert.Equal("File:" & IO.Path.Combine(IO.Path.GetTempPath(), "QRCCode.png"), PrintedQR)
        reopened.Dispose()
    End Sub

    ' Cut Slip: Delete, answered Yes, removes the slip and its lines.
    <Fact>
    Public Sub ACutSlipDeletedFromTheScreenIsGone()
        Dim slip = SaveCutSlip("B8", 7002)
        Dim id = slip("SCutSlipId")
        Dim screen As New Target.frmCutSlips
        screen.Show()
        ' As the cut slip lookup leaves it.
        screen.txtCutSlipNo.Text = slip("SCutSlipNo") : screen.txtCutSlipNo.Tag = id
        Assert.Contains("Record Deleted", Press(screen, "Delete"))
        screen.Close()
        Assert.Equal("0|0", Rows("select count(*) from tblSample_CutSlipHdr where SCutSlipId = " & id).Rows(0)(0) & "|" & Rows("select count(*) from TblSample_CutSlipAssortDtl where SCutSlipId = " & id).Rows(0)(0))
    End Sub

    ' Cut Slip: the cut slip number's label opens the cut slip lookup, which lists the saved slip;
    ' picking it loads its garments; Enter on the box number moves on to the buyer.
    <Fact>
    Public Sub TheCutSlipLookupFindsASavedSlipAndLoadsIt()
        Dim slip = SaveCutSlip("B10", 7004)
        Dim screen As New Target.frmCutSlips
        screen.Show()
        ' The newest slip comes first; a lookup of one slip picks it without a list.
        Assert.All(Run(screen, "lblCutSlipNo_Click", screen.lblCutSlipNo, EventArgs.Empty), Sub(m) Assert.Equal("Sample Cut Slip Help: " & slip("SCutSlipNo"), m))
        Assert.Equal("B10|NAVY|7004", screen.txtBoxNo.Text & "|" & Cell(screen.GrdAssort, 1, 2) & "|" & Cell(screen.GrdAssort, 1, 5))
        Run(screen, "txtBoxNo_KeyDown", screen.txtBoxNo, New KeyEventArgs(Keys.Enter))
        Assert.Same(screen.txtBuyer, screen.ActiveControl)
        screen.Close()
    End Sub

    ' Dispatch: garments of a cut slip sent out; the sample stock report shows what is left.
    <Fact>
    Public Sub ADispatchFromACutSlipLowersItsSampleStock()
        Dim id = SaveCutSlip("B9", 7003)("SCutSlipId")
        Dim garment = Rows("select SAssortDtlId from TblSample_CutSlipAssortDtl where SCutSlipId = " & id).Rows(0)(0)
        Dim screen As New Target.frmDispatch
        screen.Show()
        Press(screen, "Add")
        Find(screen, "txtCompany").Tag = 1
        Find(screen, "txtDispatchTo").Tag = 71
        Find(screen, "txtCutNo").Tag = id
        Dim grid = Find(screen, "grdGarmentDetails")
        SetCell(grid, 1, 1, "1")
        SetCell(grid, 1, 2, "7003", garment)
        SetCell(grid, 1, 3, "NAVY")
        SetCell(grid, 1, 4, "M")
        SetCell(grid, 1, 5, "12")
        SetCell(grid, 1, 6, "12")
        SetCell(grid, 1, 7, "5")
        Assert.Contains("Record Saved", Press(screen, "Save"))
        screen.Close()

        Dim report As New Target.SampleStockReport
        report.Show()
        Run(report, "View")
        Dim stock = Find(report, "GridDetails")
        Dim found = Enumerable.Range(1, stock.MaxRows).Where(Function(r) Enumerable.Range(1, stock.MaxCols).Any(Function(c) Cell(stock, r, c) = "B9")).ToList()
        Assert.Single(found)
        Dim line = Enumerable.Range(1, stock.MaxCols).Select(Function(c) Cell(stock, found(0), c)).ToList()
        Assert.Equal({"12", "5", "7"}, line.Skip(line.IndexOf("M") + 1).Take(3))
        report.Close()

        ' The dispatch report's print shows the garments sent.
        Dim dispatched As New Target.SampleDispatchReport
        dispatched.Show()
        Run(dispatched, "SamplreDispatchPrint")
        dispatched.Close()
        Dim printed = CloseViewers().Select("Colour = 'NAVY' and Qty = '5'")
        Assert.NotEmpty(printed)
    End Sub

    ' Dispatch: with a buyer chosen, the dispatch search offers that buyer's dispatches and the one
    ' picked loads, and saves again with its own sample type.
    <Fact>
    Public Sub TheDispatchSearchFindsTheChosenBuyersDispatch()
        Dim id = SaveCutSlip("B11", 7005)("SCutSlipId")
        Dim screen As New Target.frmDispatch
        screen.Show()
        Press(screen, "Add")
        Find(screen, "txtCompany").Tag = 1
        Find(screen, "txtDispatchTo").Tag = 71
        Find(screen, "txtCutNo").Tag = id
        Find(screen, "txtBuyer").Tag = 71
        Find(screen, "txtSampleType").Tag = 72
        Dim grid = Find(screen, "grdGarmentDetails")
        SetCell(grid, 1, 1, "1")
        SetCell(grid, 1, 2, "7005", Rows("select SAssortDtlId from TblSample_CutSlipAssortDtl where SCutSlipId = " & id).Rows(0)(0))
        SetCell(grid, 1, 5, "12")
        SetCell(grid, 1, 6, "12")
        SetCell(grid, 1, 7, "2")
        Assert.Contains("Record Saved", Press(screen, "Save"))
        screen.Close()
        Dim saved = Rows("select max(DispatchNo) from tblSample_DispatchHdr where BuyerId = 71").Rows(0)(0).ToString
        Dim search As New Target.frmDispatch
        search.Show()
        Find(search, "txtBuyer").Tag = 71
        Run(search, "Retrieve")
        Assert.Equal(saved, Find(search, "txtDispatchNo").Text)
        ' Saved again after Edit, it keeps its sample type.
        Press(search, "Edit")
        Assert.Contains("Record Saved", Press(search, "Save"))
        Assert.Equal("72", Rows("select STypeId from tblSample_DispatchHdr where DispatchNo = " & saved).Rows(0)(0).ToString)
        search.Close()
    End Sub

    ' Cut Slip: only ticked garment lines are saved, so a slip whose garment line is typed in but
    ' not ticked is refused, not saved without garments.
    <Fact>
    Public Sub ACutSlipWithNoTickedGarmentLineIsRefused()
        AddMasters()
        Dim screen As New Target.frmCutSlips
        screen.Show()
        Press(screen, "Add")
        screen.txtCompany.Tag = 1
        screen.txtBuyer.Text = "NORDIC WEAR" : screen.txtBuyer.Tag = 71
        screen.txtSampleType.Text = "FIT SAMPLE" : screen.txtSampleType.Tag = 72
        screen.txtStyle.Text = "NW-100"
        screen.txtGarDesc.Text = "SHIRT" : screen.txtGarDesc.Tag = 73
        screen.txtBoxNo.Text = "B12"
        SetCell(screen.grdFabDetails, 1, 1, "1")
        SetCell(screen.grdFabDetails, 1, 2, "5001", "9")
        SetCell(screen.GrdAssort, 1, 2, "NAVY")
        SetCell(screen.GrdAssort, 1, 3, "M")
        SetCell(screen.GrdAssort, 1, 4, "12")
        Assert.Contains("Please Enter Atleas One Assort Details", Press(screen, "Save"))
        screen.Close()
        Assert.Equal(0, Rows("select * from tblSample_CutSlipHdr where BoxNo = 'B12'").Rows.Count)
    End Sub

    ' Saves a cut slip of one fabric and one garment line (box, garment barcode) through the Cut
    ' Slip screen; gives its header as kept.
    Private Function SaveCutSlip(ByVal box As String, ByVal barcode As Integer) As DataRow
        AddMasters()
        Dim screen As New Target.frmCutSlips
        screen.Show()
        Press(screen, "Add")
        screen.txtCompany.Tag = 1
        screen.txtBuyer.Text = "NORDIC WEAR" : screen.txtBuyer.Tag = 71
        screen.txtSampleType.Text = "FIT SAMPLE" : screen.txtSampleType.Tag = 72
        screen.txtStyle.Text = "NW-100"
        screen.txtGarDesc.Text = "SHIRT" : screen.txtGarDesc.Tag = 73
        screen.txtBoxNo.Text = box
        SetCell(screen.grdFabDetails, 1, 1, "1")
        SetCell(screen.grdFabDetails, 1, 2, "5001", "9")
        SetCell(screen.grdFabDetails, 1, 4, "POPLIN")
        SetCell(screen.GrdAssort, 1, 1, "1")
        SetCell(screen.GrdAssort, 1, 2, "NAVY", "4")
        SetCell(screen.GrdAssort, 1, 3, "M")
        SetCell(screen.GrdAssort, 1, 4, "12")
        SetCell(screen.GrdAssort, 1, 5, CStr(barcode))
        Assert.Contains("Record Saved", Press(screen, "Save"))
        screen.Close()
        Return Rows("select SCutSlipId, SCutSlipNo, BuyerId, BoxNo, convert(varchar(10), SCutslipDate, 103) as SCutslipDate from tblSample_CutSlipHdr where BoxNo = '" & box & "'").Rows(0)
    End Function

    ' Sampling: a sample with its assortment and fabric saved from the screen is kept, and the
    ' screen's own retrieve shows it again.
    <Fact>
    Public Sub ASampleSavedFromTheScreenIsKeptAndShowsAgain()
        AddMasters()
        Dim service = Server.Service()
        service.ExecuteQuery("insert or replace into tblSeasonMst (SeasonId, Season) values (78, 'SUMMER 27')")
        service.ExecuteQuery("insert or replace into tblDivMst (DivId, Division) values (79, 'MENS')")
        service.ExecuteQuery("insert or replace into tblUOMMst (UOMId, UOMCode, UOMDesc) values (77, 'MTR', 'METRES')")
        service.ExecuteQuery("insert or replace into tblFabricMst (FabId, ItemCode) values (9, 'FB-POPLIN')")
        service.ExecuteQuery("insert or replace into tblOrderHdr (IPONO, Sample, Fabric, Label, F_ImageId) values (801, 'FIT SAMPLE', 'POPLIN', 'POLYBAG', 0)")
        Dim screen As New Target.frmSample
        screen.Show()
        Press(screen, "Add")
        Find(screen, "txtCompany").Tag = 1
        Find(screen, "txtBuyer").Text = "NORDIC WEAR" : Find(screen, "txtBuyer").Tag = 71
        Find(screen, "txtSeason").Text = "SUMMER 27" : Find(screen, "txtSeason").Tag = 78
        Find(screen, "txtSupplier").Text = "TARGET GARMENTS" : Find(screen, "txtSupplier").Tag = 1
        Find(screen, "txtGarDesc").Text = "SHIRT" : Find(screen, "txtGarDesc").Tag = 73
        ' The sample type, fabric and packing of the order the sample is for.
        screen.RetBulkHeader(801)
        Find(screen, "txtQty").Text = "6"
        Find(screen, "txtTotAssort").Text = "6"
        Find(screen, "txtStyle").Text = "NW-200"
        Find(screen, "txtMerchand").Tag = 1
        Find(screen, "txtUOM").Text = "METRES" : Find(screen, "txtUOM").Tag = 77
        Find(screen, "TextBoxDivision").Text = "MENS" : Find(screen, "TextBoxDivision").Tag = 79
        ' The assortment as an order's leaves it: a caption row of sizes, a row a colour, a total.
        Dim assort = Find(screen, "grdAssort")
        assort.MaxRows = 2 : assort.MaxCols = 3
        SetCell(assort, 1, 2, "M")
        SetCell(assort, 2, 1, "NAVY", "4")
        SetCell(assort, 2, 2, "6")
        SetCell(assort, 2, assort.MaxCols, "6")
        Dim fabric = Find(screen, "grdFabDetails")
        SetCell(fabric, 1, 1, "1")
        SetCell(fabric, 1, 2, "FB-POPLIN", "9")
        SetCell(fabric, 1, 6, "NAVY", "4")
        SetCell(fabric, 1, 7, "NAVY", "4")
        SetCell(fabric, 1, 8, "6")
        SetCell(fabric, 1, 10, "MTR", "77")
        SetCell(fabric, 1, 16, "LOCAL")
        Dim trims = Find(screen, "grdTrimDetails")
        SetCell(trims, 1, 1, "1")
        SetCell(trims, 1, 2, "BUTTON", "11")
        SetCell(trims, 1, 5, "12")
        SetCell(trims, 1, 7, "PCS", "77")
        SetCell(trims, 1, 12, "LOCAL")
        Dim messages = Press(screen, "Save")
        Assert.Contains("Record Saved", messages)
        screen.Close()
        Dim sample = Rows("select SampNo, Style, Quantity from tblSampleHdr where Style = 'NW-200'")
        Assert.Equal("6", sample.Rows(0)("Quantity"))
        Assert.Equal("NAVY|M|6", String.Join("|", Rows("select Colour, Asize, OrdQty from tblSampleAssort where SampNo = " & sample.Rows(0)("SampNo")).Rows(0).ItemArray))

        Dim reopened As New Target.frmSample
        reopened.Show()
        Assert.Empty(Run(reopened, "GenRetrieve", CLng(sample.Rows(0)("SampNo")), False, CLng(0)))
        Assert.Equal("NORDIC WEAR|NW-200|SUMMER 27", Find(reopened, "txtBuyer").Text & "|" & Find(reopened, "txtStyle").Text & "|" & Find(reopened, "txtSeason").Text)
        Assert.Equal("FB-POPLIN", Cell(Find(reopened, "grdFabDetails"), 1, 2))
        Assert.Equal("M|NAVY|6", Cell(Find(reopened, "grdAssort"), 1, 2) & "|" & Cell(Find(reopened, "grdAssort"), 2, 1) & "|" & Cell(Find(reopened, "grdAssort"), 2, 2))
        reopened.Close()

        ' M I S › Sample Status lists it, among the buyers the login gives the user.
        Dim buyers = Target.modCommon.gblUserDet.strBuyerIds
        Target.modCommon.gblUserDet.strBuyerIds = "(71)"
        Dim status As New Target.frmSampDetails With {.Tag = "S"}
        status.Show()
        Dim said = Run(status, "cmdPrint_Click", Nothing, EventArgs.Empty)
        Dim grid = Find(status, "grdDetails")
        Assert.True(Enumerable.Range(1, grid.MaxRows).Any(Function(r) Cell(grid, r, 7) = "NW-200"), String.Join(";", said))
        Assert.Empty(said)
        status.Close()

        ' Request Prn › Sample Requisition: its lookup takes the sample, and its print shows the
        ' sample's sizes.
        Dim request As New Target.frmReq With {.Tag = "SAMPLE"}
        request.Show()
        Run(request, "LinkReq_LinkClicked", Nothing, Nothing)
        Assert.Equal("NW-200", Find(request, "txtStyle").Text)
        Run(request, "CmdPrint_Click", Nothing, EventArgs.Empty)
        Dim printout = Application.OpenForms.OfType(Of Target.frmCryReport)().Last()
        Dim viewer As Object = printout.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "CrystalReportViewer")
        Dim report As Object = viewer.ReportSource
        Dim values = report.DataDefinition.ParameterFields("S1").CurrentValues
        Assert.Equal("M", values(values.Count - 1).Value)
        printout.Close()
        request.Close()
        Target.modCommon.gblUserDet.strBuyerIds = buyers
    End Sub

    ' Sampling, Regular: Enter in IPO No lists the assorted orders of the company and of the user's
    ' buyers, newest first; picking one shows its order date, and the reference names the IPO with
    ' that date.
    <Fact>
    Public Sub AnIpoPickedInSamplingShowsItsOrderDate()
        AddMasters()
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblOrderHdr (IPONO, IPODt, CompanyId, BuyerId, Sample) values (861, '2026-12-01', 1, 71, ''), (862, '2027-01-05', 1, 71, ''), (863, '2027-01-06', 1, 72, '')")
        service.ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, CountryId, GarmentId, OrderNo, Style, OrderDt, Assorted) values (8610, 861, 1, 71, 0, 73, 'NW-861', 'NW-861', '2026-11-03', 'Y'), (8620, 862, 1, 71, 0, 73, 'NW-862', 'NW-862', '2027-01-20', 'Y'), (8630, 863, 1, 72, 0, 73, 'OT-863', 'OT-863', '2027-01-21', 'Y')")
        Dim screen As New Target.frmSample
        screen.Show()
        Press(screen, "Add")
        Find(screen, "txtCompany").Tag = 1
        ' The buyers the login gives the user; buyer 72's newer order is not among them.
        Dim buyers = Target.modCommon.gblUserDet.strBuyerIds
        Target.modCommon.gblUserDet.strBuyerIds = "(71)"
        Assert.Equal({"IPO Selection: 8620"}, Run(screen, "txtIpoNo_KeyDown", Find(screen, "txtIpoNo"), New KeyEventArgs(Keys.Enter)))
        Target.modCommon.gblUserDet.strBuyerIds = buyers
        Assert.Equal(#1/20/2027#, Find(screen, "txtOrderDT").Value.Date)
        Assert.Equal(" IpoNo - 862,20/01/2027", Find(screen, "txtReference").Text)
        screen.Close()
    End Sub

    ' M I S › Sample Status with "With Fabric" and "With Image": View lists each sample on rows of
    ' its own, its fabric lines one a row from its first, where its picture, origin and factory
    ' stand, a sample without fabric keeping its row; Print gives the sheet the same rows, each
    ' heading in a column of its own, and so does Print without "With Fabric", a row a sample;
    ' the "Please Wait" box shown meanwhile has gone when Print is done, giving the screen back.
    <Fact>
    Public Sub TheSampleStatusWithFabricShowsAndExportsTheFabricLinesAndGivesTheScreenBack()
        AddMasters()
        Dim service = Server.Service()
        service.ExecuteQuery("insert or replace into tblFabricMst (FabId, ItemCode, GSM) values (19, 'FB-TWILL', 180)")
        service.ExecuteQuery("insert or replace into tblFabricMst (FabId, ItemCode, GSM) values (20, 'FB-LINING', 90)")
        ' The sample without fabric is listed last, after those with a fabric of a GSM.
        service.ExecuteQuery("insert into tblSampleHdr (SampNo, SamplesNo, SampDate, BuyerID, CompID, Quantity, Instructions, PatternType, Purpose, Style, SampleType, SampleSize, CadRcdDate, OrigSampleReq, FabricOrigin, WashDesc, EmbroideryDesc, PrintDesc, Approved) " &
                             "values (818, 818, '2027-03-04', 71, 1, 2, '', 'BASIC', 'FIT', 'NW-818', 'FIT SAMPLE', 'M', '2027-03-10', 'N', 'OWN', '', '', '', 'N'), " &
                             "(819, 819, '2027-03-04', 71, 1, 4, 'RUSH', 'BASIC', 'FIT', 'NW-819', 'FIT SAMPLE', 'M', '2027-03-10', 'N', 'LOCAL', '', '', '', 'N'), " &
                             "(820, 820, '2027-03-04', 71, 1, 3, '', 'BASIC', 'FIT', 'NW-820', 'FIT SAMPLE', 'M', '2027-03-10', 'N', 'IMPORT', '', '', '', 'N')")
        Using picture As New Drawing.Bitmap(4, 3), bytes As New IO.MemoryStream
            picture.Save(bytes, Drawing.Imaging.ImageFormat.Png)
            service.ExecuteQuery("update tblSampleHdr set SuppId = 1, SampPic = X'" & BitConverter.ToString(bytes.ToArray()).Replace("-", "") & "' where SampNo = 820")
        End Using
        service.ExecuteQuery("insert into tblSampleFabricDtl (SampNo, FabID, Position, SLNo) values (819, 19, 'BODY', 1), (820, 19, 'BODY', 1), (820, 20, 'POCKET', 2)")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "SampleStatus" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        SaveSetting("Mail", "Path", "CopyFolder", folder)
        Dim buyers = Target.modCommon.gblUserDet.strBuyerIds
        Target.modCommon.gblUserDet.strBuyerIds = "(71)"
        Dim status As New Target.frmSampDetails With {.Tag = "S"}
        Try
            status.Show()
            Find(status, "ChkColor").Checked = True
            Find(status, "CheckBoxWithImage").Checked = True
            Find(status, "txtStyle").Text = "NW-820,NW-819,NW-818" : Find(status, "txtStyle").Tag = "'NW-820','NW-819','NW-818'"
            Find(status, "txtCompany").Text = "MAIN COMPANY" : Find(status, "txtCompany").Tag = 1
            Find(status, "txtProgramRef").Text = "FIT" : Find(status, "txtProgramRef").Tag = "'FIT'"
            service.ExecuteQuery("update tblSampleHdr set UserID = 1 where SampNo between 818 and 820")
            Find(status, "txtMerchandiser").Text = "Administrator" : Find(status, "txtMerchandiser").Tag = 1
            Assert.Empty(Run(status, "cmdPrint_Click", Nothing, EventArgs.Empty))
            Dim grid = Find(status, "grdDetails")
            Dim lines As New List(Of String)
            For r = 1 To grid.MaxRows
                Dim line = String.Join("|", {1, 2, 3, 7, 12, 14, 24, 15, 16}.Select(Function(c) Cell(grid, r, c)))
                grid.Col = 8
                lines.Add(line & "|" & If(grid.TypePictPicture Is Nothing, "none", grid.TypePictPicture.Width & "x" & grid.TypePictPicture.Height))
            Next
            Assert.Equal({"1|820|NORDIC WEAR|NW-820|FB-TWILL|180|BODY|IMPORT|MAIN UNIT|4x3",
                          "||||FB-LINING|90|POCKET|||none",
                          "2|819|NORDIC WEAR|NW-819|FB-TWILL|180|BODY|LOCAL||none",
                          "3|818|NORDIC WEAR|NW-818||||OWN||none",
                          "|||||||||none"}, lines)
            Run(status, "ButtonPrint_Click", Nothing, EventArgs.Empty)
            Assert.Empty(Application.OpenForms.OfType(Of Target.PleaseWait)())
            Dim xplat = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
            Assert.True(CBool(xplat.GetMethod("IsEnabled", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {status.Handle})))
            ' The sheet from its headings (row 7) on, and each row's values under some of them.
            Dim sheet = Function(headings As String())
                            Dim cells = IO.File.ReadAllLines(folder & "\SampleStatusReport.Xls").Skip(6).Select(Function(l) l.Split(","c)).ToList()
                            Return {String.Join(",", cells(0))}.Concat(cells.Skip(1).Select(Function(r) String.Join("|", headings.Select(Function(h) r.ElementAtOrDefault(Array.IndexOf(cells(0), h)))))).ToArray()
                        End Function
            Dim heads = "Sl No,Samp No,Buyer,Program Ref.,SampleType,Style No,Style,CAD Recd Dt.,Original Sample ReceiptDt,Fabric Description,Composition,GSM,Position,Fabric Origin,Fabric Factory,Fabric Recd TargetDt,Fabric RecdDt.,Sample Sending Date,Wash,Style Description,Embroidery,Print Desc.,Color,Cont 1,Size,Total Pcs,Original Sample,Spec Chart,Pattern,Approved,Remarks"
            Assert.Equal({heads,
                          "1|820|NW-820|FB-TWILL|180|BODY|IMPORT|MAIN UNIT|NW-820|3|",
                          "|||FB-LINING|90|POCKET|||||",
                          "2|819|NW-819|FB-TWILL|180|BODY|LOCAL||NW-819|4|RUSH",
                          "3|818|NW-818||||OWN||NW-818|2|"},
                         sheet({"Sl No", "Samp No", "Style No", "Fabric Description", "GSM", "Position", "Fabric Origin", "Fabric Factory", "Style Description", "Total Pcs", "Remarks"}))
            ' The company, merchandiser and program ref picked stand in the first cell of their merged
            ' ranges, beside their labels, where the sheet shows them.
            Dim top = IO.File.ReadAllLines(folder & "\SampleStatusReport.Xls")
            Assert.StartsWith("Company,,MAIN COMPANY,", top(3))
            Assert.Contains(",Merchand.,Administrator,", top(3))
            Assert.StartsWith("Program Ref,,FIT,", top(4))
            Find(status, "ChkColor").Checked = False
            Assert.Empty(Run(status, "cmdPrint_Click", Nothing, EventArgs.Empty))
            Run(status, "ButtonPrint_Click", Nothing, EventArgs.Empty)
            Assert.Equal({heads.Replace("Composition,GSM,Position,", ""),
                          "1|820|NW-820||IMPORT|MAIN UNIT|NW-820|3|",
                          "2|819|NW-819||LOCAL||NW-819|4|RUSH",
                          "3|818|NW-818||OWN||NW-818|2|"},
                         sheet({"Sl No", "Samp No", "Style No", "Fabric Description", "Fabric Origin", "Fabric Factory", "Style Description", "Total Pcs", "Remarks"}))
        Finally
            DeleteSetting("Mail", "Path")
            Target.modCommon.gblUserDet.strBuyerIds = buyers
            status.Close()
        End Try
    End Sub

    ' M I S › Sample Status, Print while the last report is still open in Excel (its file held
    ' open): the sheet is saved under a name of its own, with the sample on it.
    <Fact>
    Public Sub TheSampleStatusPrintSavesBesideTheReportStillOpen()
        AddMasters()
        Server.Service().ExecuteQuery("insert into tblSampleHdr (SampNo, SamplesNo, SampDate, BuyerID, CompID, Quantity, Instructions, PatternType, Purpose, Style, SampleType, SampleSize, CadRcdDate, OrigSampleReq, FabricOrigin, WashDesc, EmbroideryDesc, PrintDesc, Approved) " &
                                      "values (821, 821, '2027-03-04', 71, 1, 2, '', 'BASIC', 'FIT', 'NW-821', 'FIT SAMPLE', 'M', '2027-03-10', 'N', 'OWN', '', '', '', 'N')")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "SampleStatus" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        SaveSetting("Mail", "Path", "CopyFolder", folder)
        Dim buyers = Target.modCommon.gblUserDet.strBuyerIds
        Target.modCommon.gblUserDet.strBuyerIds = "(71)"
        Dim status As New Target.frmSampDetails With {.Tag = "S"}
        Try
            status.Show()
            Find(status, "txtStyle").Text = "NW-821" : Find(status, "txtStyle").Tag = "'NW-821'"
            Assert.Empty(Run(status, "cmdPrint_Click", Nothing, EventArgs.Empty))
            Using open As New IO.FileStream(folder & "\SampleStatusReport.Xls", IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.Read), boxes As New Dialogs()
                Run(status, "ButtonPrint_Click", Nothing, EventArgs.Empty)
                Dim saved = IO.Directory.GetFiles(folder, "SampleStatusReport_*.Xls")
                Assert.True(saved.Length = 1, String.Join(" / ", boxes.Seen))
                Assert.Contains(IO.File.ReadAllLines(saved(0)), Function(line) line.Contains(",821,") AndAlso line.Contains("NW-821"))
            End Using
        Finally
            DeleteSetting("Mail", "Path")
            Target.modCommon.gblUserDet.strBuyerIds = buyers
            status.Close()
        End Try
    End Sub

    ' M I S › Sample Status: a buyer's program ref picked in its help moves on to the style; the style
    ' help then lists that ref's style, and the one style picked moves on to the garment.
    <Fact>
    Public Sub TheSampleStatusStyleHelpTakesThePickedProgramRef()
        Server.Service().ExecuteQuery("insert into tblSampleHdr (SampNo, SamplesNo, SampDate, BuyerID, CompID, Quantity, Purpose, Style) values (830, 830, '2027-03-04', 83, 1, 2, 'PR-830', 'NW-830')")
        Dim status As New Target.frmSampDetails With {.Tag = "S"}
        status.Show()
        Find(status, "txtBuyer").Tag = 83
        Run(status, "ProgramRefHelp")
        Assert.Equal("PR-830|'PR-830'", Find(status, "txtProgramRef").Text & "|" & Find(status, "txtProgramRef").Tag)
        Assert.Same(Find(status, "txtStyle"), status.ActiveControl)
        Run(status, "StyleHelp")
        Assert.Equal("NW-830|'NW-830'", Find(status, "txtStyle").Text & "|" & Find(status, "txtStyle").Tag)
        Assert.Same(Find(status, "txtGarment"), status.ActiveControl)
        status.Close()
    End Sub

    ' Goods Receipt Note: a received roll saved from the screen is kept with its GRN number, and the
    ' print it offers shows the roll in the report window.
    <Fact>
    Public Sub AGoodsReceiptSavedFromTheScreenIsKeptAndPrinted()
        Dim roll = ReceiveRoll("CH-11", "8101", 40)
        Assert.Equal("NAVY|40|0", roll("Color") & "|" & roll("Qty_Received") & "|" & roll("updateIssQty"))
        Assert.Equal("CH-11|NAVY|40", Printed.Rows(0)("ChallanRef") & "|" & Printed.Rows(0)("Color") & "|" & Printed.Rows(0)("Qty_Received"))
        ' Its label, printed from the screen, shows the roll's QR code, written where the user may
        ' write.
        Dim screen As New Target.SamFabricReceipt
        screen.Show()
        Find(screen, "txtGrnNo").Tag = roll("FabRecid")
        Find(screen, "CheckBarcode").Checked = True
        Press(screen, "Print")
        screen.Close()
        CloseViewers()
        Assert.Equal("File:" & IO.Path.Combine(IO.Path.GetTempPath(), "QR1Code.png"), PrintedQR)
    End Sub

    ' Goods Delivery Note: a roll loaded by its barcode and issued in part; the receipt's line
    ' keeps what is issued, and the inventory report shows what is left.
    <Fact>
    Public Sub AnIssueFromAReceivedRollLowersItsStockInTheInventoryReport()
        ReceiveRoll("CH-12", "8102", 25)
        Dim issue As New Target.SamFabricIssue
        issue.Show()
        Press(issue, "Add")
        Find(issue, "txtCompany").Tag = 1
        Find(issue, "txtPrepared").Tag = 1
        Find(issue, "txtIssueTo").Text = "CUTTING"
        Run(issue, "RetriveReceipt_Edit_New", CLng(8102))
        SetCell(Find(issue, "GridDetails"), 1, 18, "10")
        Assert.Contains("Record Saved", Press(issue, "Save"))
        issue.Close()
        Dim printed = CloseViewers()
        Assert.Equal("NAVY|10", printed.Rows(0)("Color") & "|" & printed.Rows(0)("Issue_Qty"))
        ' The roll's label, printed from the note, shows its QR code, written where the user may
        ' write.
        issue = New Target.SamFabricIssue
        issue.Show()
        Find(issue, "txtGdnNo").Tag = Rows("select max(FabricIssue_id) from tblFabricIssueHdr").Rows(0)(0)
        Find(issue, "CheckBarcode").Checked = True
        Press(issue, "Print")
        issue.Close()
        CloseViewers()
        Assert.Equal("File:" & IO.Path.Combine(IO.Path.GetTempPath(), "QR1Code.png"), PrintedQR)
        Assert.Equal("10", Rows("select updateIssQty from tblFabricRecDtl where Fbarcode = '8102'").Rows(0)(0))

        Dim report As New Target.FabricInventoryReport
        report.Show()
        Find(report, "cbWidth").Checked = True
        Run(report, "View")
        Dim grid = Find(report, "GridDetails")
        Dim found = Enumerable.Range(1, grid.MaxRows).Where(Function(r) Cell(grid, r, 1) = "CH-12").ToList()
        Assert.Single(found)
        Assert.Contains("15.00", Enumerable.Range(1, grid.MaxCols).Select(Function(c) Cell(grid, found(0), c)))
        report.Close()
        Dim stock = Rows("select Qty_Received - updateIssQty from tblFabricRecDtl where Fbarcode = '8102'")
        Assert.Equal("15", stock.Rows(0)(0))
    End Sub

    ' Goods Delivery Note: a second receipt picked by its challan while a row already holds one.
    <Fact>
    Public Sub AnIssueTakesASecondReceiptByItsChallan()
        ReceiveRoll("CH-14", "8104", 20)
        ReceiveRoll("CH-15", "8105", 20)
        Dim issue As New Target.SamFabricIssue
        issue.Show()
        Press(issue, "Add")
        Find(issue, "txtCompany").Tag = 1
        Run(issue, "RetriveReceipt_Edit_New", CLng(8104))
        Find(issue, "btnColorAdd").PerformClick()
        Dim grid = Find(issue, "GridDetails")
        grid.SetActiveCell(3, 2)
        Run(issue, "ChallanHelp", "CH-15")
        Assert.Equal("CH-14|CH-15", Cell(grid, 1, 3) & "|" & Cell(grid, 2, 3))
        issue.Close()
    End Sub

    ' The lines of the last print the screens showed, whose report windows it closes, and the
    ' QR code image ("File:" and its path) that the print showed.
    Private Printed As DataTable
    Private Shared PrintedQR As String

    Private Shared Function CloseViewers() As DataTable
        Dim viewers = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().ToList()
        Dim report As Object = viewers.Last().Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "ReportViewer")
        Dim lines = CType(report.LocalReport.DataSources(0).Value, DataTable)
        Dim shown = CType(report.LocalReport.GetType().GetField("Parameters", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(report.LocalReport), List(Of Microsoft.Reporting.WinForms.ReportParameter))
        PrintedQR = String.Join("", shown.Where(Function(p) p.Name = "QRCODE").SelectMany(Function(p) p.Values.Cast(Of String)()))
        viewers.ForEach(Sub(v) v.Close())
        Return lines
    End Function

    ' GRN Close: a receipt opened from GRN Close, closed there and saved, shows as closed in the
    ' GRN Close list.
    <Fact>
    Public Sub AReceiptClosedFromGRNCloseShowsAsClosed()
        ReceiveRoll("CH-13", "8103", 30)
        Target.modCommon.GFabRecId = CLng(Rows("select FabRecid from tblFabricRecHdr where ChallanRef = 'CH-13'").Rows(0)(0))
        ' As a double click on the receipt in GRN Close opens it.
        ' As a double click on the receipt in GRN Close opens it; its load looks the receipt up.
        Dim receipt As New Target.SamFabricReceipt With {.Tag = "GRNClose"}
        Dim shown = Answering(receipt, Sub() receipt.Show())
        Assert.Empty(shown)
        Assert.Equal("CH-13", Find(receipt, "txtChellanRef").Text)
        Press(receipt, "Edit")
        Find(receipt, "cbClosed").Checked = True
        Assert.Contains("Record Saved", Press(receipt, "Save"))
        receipt.Close()

        Dim close As New Target.GRNClose
        close.Show()
        Find(close, "rbClosed").Checked = True
        Run(close, "View")
        Dim grid = Find(close, "gridDetails")
        Dim row = Enumerable.Range(1, grid.MaxRows).First(Function(r) Cell(grid, r, 1) = "CH-13")
        Assert.Equal("Closed", Cell(grid, row, 9))
        close.Close()
    End Sub

    ' Saves one received roll through the Goods Receipt Note screen; gives its line as kept.
    Private Function ReceiveRoll(ByVal challan As String, ByVal barcode As String, ByVal quantity As Integer) As DataRow
        AddMasters()
        Server.Service().ExecuteQuery("insert or replace into tblGenMst (AccId, AccName, AccType) values (74, 'COTTON MILLS', 'S')")
        Server.Service().ExecuteQuery("insert or replace into tblTypeMst (TypeId, ItemType, Type) values (75, 'POPLIN', 'F')")
        Server.Service().ExecuteQuery("insert or replace into tblContentMst (ContentId, Content) values (76, 'COTTON 100%')")
        Server.Service().ExecuteQuery("insert or replace into tblUOMMst (UOMId, UOMCode, UOMDesc) values (77, 'MTR', 'METRES')")
        Dim screen As New Target.SamFabricReceipt
        ' The login's date, which the receipt's date may not pass, and user, who prepares it.
        Target.modCommon.gDate = CStr(Today)
        Dim user = Target.modCommon.gblUserId
        Target.modCommon.gblUserId = 1
        screen.Show()
        Press(screen, "Add")
        Find(screen, "txtCompany").Tag = 1
        Find(screen, "txtPrepared").Tag = 1
        screen.txtSupplier.Text = "COTTON MILLS" : screen.txtSupplier.Tag = 74
        Find(screen, "txtChellanRef").Text = challan
        Dim grid = Find(screen, "GridDetails")
        SetCell(grid, 1, 1, "1")
        SetCell(grid, 1, 2, "NORDIC WEAR", "71")
        SetCell(grid, 1, 5, "Development")
        SetCell(grid, 1, 6, "NW-100")
        SetCell(grid, 1, 11, "HOD-A")
        SetCell(grid, 1, 13, "POPLIN", "75")
        SetCell(grid, 1, 14, "COTTON 100%", "76")
        SetCell(grid, 1, 15, "120")
        SetCell(grid, 1, 16, "58")
        SetCell(grid, 1, 17, "NAVY")
        SetCell(grid, 1, 19, CStr(quantity))
        SetCell(grid, 1, 20, "MTR", "77")
        SetCell(grid, 1, 26, barcode)
        Assert.Contains("Record Saved", Press(screen, "Save"))
        Target.modCommon.gblUserId = user
        screen.Close()
        Printed = CloseViewers()
        Return Rows("select * from tblFabricRecDtl where Fbarcode = '" & barcode & "'").Rows(0)
    End Function

End Class
