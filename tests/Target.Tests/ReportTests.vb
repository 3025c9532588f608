Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The report selection screens (FrmReportSelNew) and the report module, driven as the menu opens
' them, against the server stand-in.
<Collection("WovenService")>
Public Class ReportTests
    Implements IClassFixture(Of WovenServiceFixture)
    Private ReadOnly Server As WovenServiceFixture

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
    End Sub

    Private Function Rows(ByVal sql As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(Server.Service().ExecuteQuery(sql)))
        Return If(ds.Tables.Count = 0, New DataTable, ds.Tables(0))
    End Function

    ' An IPO of the buyer with one order line a quantity, shipping today.
    Private Sub AddOrder(ByVal ipono As Integer, ByVal buyerId As Integer, ByVal ParamArray quantities() As Integer)
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer) values (" & buyerId & ", 'Buyer " & buyerId & "')")
        service.ExecuteQuery("insert into tblOrderHdr (IPONO, CompanyId, BuyerId, OrderType) values (" & ipono & ", 1, " & buyerId & ", 'B')")
        For i = 0 To quantities.Length - 1
            service.ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, Style, Qty, ShipQty, Rate, OrderDt, ShipDt) values (" &
                                 ipono * 10 + i & ", " & ipono & ", 1, " & buyerId & ", 'ORD" & ipono & "-" & i & "', 'STY" & i & "', " & quantities(i) & ", 10, 2, '" & Format(Today, "yyyyMMdd") & "', '" & Format(Today, "yyyyMMdd") & "')")
        Next
    End Sub

    Private Shared Function Find(ByVal form As Form, ByVal name As String) As Object
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Click(ByVal form As Form, ByVal name As String)
        CType(Find(form, name), Button).PerformClick()
    End Sub

    Private Function Column(ByVal sql As String) As String
        Dim values As New List(Of String)
        For Each r As DataRow In Rows(sql).Rows
            values.Add(r(0).ToString())
        Next
        Return String.Join(",", values)
    End Function

    ' Logistics › Order Closing: View lists the buyer's open order lines; ticking one and pressing
    ' the print button closes that line alone.
    <Fact>
    Public Sub OrderClosingClosesTheTickedOrderLines()
        AddOrder(701, 71, 100, 50)
        Dim screen As New Target.FrmReportSelNew With {.Tag = "OC"}
        screen.Show()
        Find(screen, "txtBuyerName").Tag = 71
        Find(screen, "ComboBoxClosed").SelectedIndex = 1
        Dim grid = Find(screen, "AxfpSpreadOrderReview")
        Using dialogs As New Dialogs()
            Click(screen, "ButtonView")
            Assert.Equal(2, grid.MaxRows)
            Assert.Contains("Total Balance Qty =130", Find(screen, "lblTotalQty").Text)
            grid.Row = 2
            grid.Col = 1
            grid.Text = 1
            Click(screen, "CmdWindowsPrint")
            Assert.Equal({"Order Closing: Orders Closed"}, dialogs.Seen)
        End Using
        screen.Close()
        Assert.Equal("N,Y", Column("select Closed from tblOrderDtl where IPONO = 701 order by OrderId"))
    End Sub

    ' Order Closing's IpoNo lookup (F2): the lookup sends its SQL in lower case, flags included
    ' (closed='n'), and finds the buyer's open order line alone, whose IPO and style fill the
    ' screen.
    <Fact>
    Public Sub OrderClosingsIpoLookupFindsTheOpenLineAlone()
        AddOrder(707, 78, 40, 60)
        Server.Service().ExecuteQuery("update tblOrderDtl set Closed = 'Y' where OrderId = 7070")
        ' The lookup reads every name of the order line: its garment, season, country, division,
        ' sample type and buyer group.
        Server.Service().ExecuteQuery("insert into tblGarmentMst (GarmentId, Garment) values (78, 'SHIRT 78'); insert into tblSeasonMst (SeasonId, Season) values (78, 'SUMMER 78'); " &
                                      "insert into tblCountryMst (CountryId, Country) values (78, 'KENYA 78'); insert into tblDivMst (DivId, Division) values (78, 'MENS 78'); " &
                                      "insert into tblSampleTypeMst (STypeId, SampleType) values (78, 'PROTO 78'); update tblBuyerMst set GBuyerId = 78 where BuyerId = 78")
        Server.Service().ExecuteQuery("update tblOrderDtl set GarmentId = 78, SeasonId = 78, CountryId = 78, ArtNo = '', ModelNo = '', Curr = '', FabLockDt = ShipDt, TrimLockDt = ShipDt where IPONO = 707")
        Server.Service().ExecuteQuery("update tblOrderHdr set GarmentType = 'W', Sample = 'N', StyleNo = 'STY', UserId = 1, Division_Id = 78, SampleTypeId = 78, IPODt = '" & Format(Today, "yyyyMMdd") & "' where IPONO = 707")
        Dim screen As New Target.FrmReportSelNew With {.Tag = "OC"}
        screen.Show()
        Find(screen, "txtBuyerName").Tag = 78
        Find(screen, "ComboBoxClosed").SelectedIndex = 1
        Using dialogs As New Dialogs()
            screen.GetType().GetMethod("TextBoxIpoNo_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, {Find(screen, "TextBoxIpoNo"), New KeyEventArgs(Keys.F2)})
            Assert.Empty(dialogs.Seen)
        End Using
        Assert.Equal("707|7071|STY", Find(screen, "TextBoxIpoNo").Text & "|" & Find(screen, "TextBoxIpoNo").Tag & "|" & Find(screen, "TextBoxStyle").Text)
        screen.Close()
    End Sub

    ' A report's IPO lookup (F2 in the IPO box; Order Confirmation here): the order line picked
    ' fills the IPO, the order number and the order id that the report is printed for.
    <Fact>
    Public Sub AReportsIpoLookupKeepsThePickedOrder()
        AddOrder(710, 81, 50)
        Server.Service().ExecuteQuery("update tblBuyerMst set GBuyerId = 81 where BuyerId = 81")
        Server.Service().ExecuteQuery("update tblOrderDtl set GarmentId = 81, SeasonId = 81, CountryId = 81, ArtNo = '', ModelNo = '', Curr = '', FabLockDt = ShipDt, TrimLockDt = ShipDt where IPONO = 710")
        Server.Service().ExecuteQuery("update tblOrderHdr set GarmentType = 'W', Sample = 'N', StyleNo = 'STY', UserId = 1, Division_Id = 81, SampleTypeId = 81, IPODt = '" & Format(Today, "yyyyMMdd") & "' where IPONO = 710")
        Dim screen As New Target.FrmReportSelNew With {.Tag = "ORDCON"}
        screen.Show()
        Find(screen, "txtBuyerName").Tag = 81
        Using dialogs As New Dialogs()
            screen.GetType().GetMethod("TxtIpono_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, {Find(screen, "TxtIpono"), New KeyEventArgs(Keys.F2)})
            Assert.Empty(dialogs.Seen)
        End Using
        Assert.Equal("710|ORD710-0|7100", Find(screen, "TxtIpono").Text & "|" & Find(screen, "TxtOrderNo").Text & "|" & Find(screen, "TxtOrderNo").Tag)
        screen.Close()
    End Sub

    ' Order Confirmation (FrmReportSel) with no order: nothing is printed, and the report page is
    ' left free for the next report to write.
    <Fact>
    Public Sub AnOrderConfirmationWithNoOrderLeavesTheReportPageFree()
        Using screen As New Target.FrmReportSel With {.Tag = "OT"}
            screen.GetType().GetMethod("OrderConfirmPrint", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, {0L})
        End Using
        IO.File.WriteAllText(Application.CommonAppDataPath & "\Report.html", "<Html><Body>Order Review</Body></Html>")
    End Sub

    ' Order Transfer (FrmReportSel, Tag OT): the IPO and its lines move to the new company and
    ' buyer once the user confirms and gives a reason, which the deletion log keeps.
    <Fact>
    Public Sub OrderTransferMovesTheIpoToTheNewBuyer()
        AddOrder(702, 72, 40)
        Server.Service().ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer) values (73, 'Buyer 73')")
        Dim screen As New Target.FrmReportSel With {.Tag = "OT"}
        screen.Show()
        Find(screen, "TxtIpono").Text = "702"
        Find(screen, "TxtOrderNo").Tag = 7020
        Find(screen, "txtCompany").Tag = 1
        Find(screen, "txtBuyerName").Text = "Buyer 72"
        Find(screen, "txtBuyerName").Tag = 72
        Find(screen, "txtNewCompany").Tag = 1
        Find(screen, "txtNewBuyer").Text = "Buyer 73"
        Find(screen, "txtNewBuyer").Tag = 73
        Using dialogs As New Dialogs("Yes", "=Wrong buyer")
            Click(screen, "CmdChange")
            Assert.Equal("Record Transfered", dialogs.Seen.Last().Split(":"c).Last().Trim())
        End Using
        screen.Close()
        Assert.Equal("73,73", Column("select BuyerId from tblOrderHdr where IPONO = 702 union all select BuyerId from tblOrderDtl where IPONO = 702"))
        Assert.Contains("Wrong buyer", Column("select Remarks from tbldellog"))
        Assert.Contains("<Remarks>OldBuyer:Buyer 72 NewBuyer:Buyer 73</Remarks>", Column("select Remarks from tbldellog"))
    End Sub

    ' Cost Estimation (FrmReportSel, Tag CE): an expense typed on its own counts in the other
    ' charges and the gross cost at once.
    <Fact>
    Public Sub AnExpenseAloneCountsInTheCostEstimate()
        Dim screen As New Target.FrmReportSel With {.Tag = "CE"}
        screen.Show()
        Find(screen, "tbftp").Text = "100"
        Find(screen, "tbExp").Text = "5"
        Assert.Equal("5.00|105.00", Find(screen, "tbOc").Text & "|" & Find(screen, "tbgcost").Text)
        screen.Close()
    End Sub

    ' Colour Transfer (FrmReportSel, Tag CT): the old colour of the order line's assortment takes
    ' the new name once the user confirms and gives a reason.
    <Fact>
    Public Sub ColourTransferRenamesTheColourOfTheAssortment()
        AddOrder(704, 75, 60)
        Server.Service().ExecuteQuery("insert into tblAssortHdr (AssortId, OrderId, Color, ColorSlNo, Qty) values (7040, 7040, 'NAVY', 1, 60)")
        Server.Service().ExecuteQuery("insert into tblAssortDtl (AssortId, OrderId, Color, ColorSlNo, Qty, ASize, SizeSlNo) values (7040, 7040, 'NAVY', 1, 60, 'M', 1)")
        Dim screen As New Target.FrmReportSel With {.Tag = "CT"}
        screen.Show()
        Find(screen, "TxtOrderNo").Tag = 7040
        Find(screen, "txtNewCompany").Text = "NAVY"
        Find(screen, "txtNewBuyer").Text = "MIDNIGHT"
        Using dialogs As New Dialogs("Yes", "=Buyer renamed it")
            Click(screen, "CmdChange")
            Assert.Equal("Record Transfered", dialogs.Seen.Last().Split(":"c).Last().Trim())
        End Using
        screen.Close()
        Assert.Equal("MIDNIGHT,MIDNIGHT", Column("select Color from tblAssortHdr where OrderId = 7040 union all select Color from tblAssortDtl where OrderId = 7040"))
        Assert.Contains("<Remarks>OldColor:NAVY   NewColor:MIDNIGHT</Remarks>", Column("select Remarks from tbldellog"))
        ' The colour transfer panel of FrmReportSelNew logs its colours alike.
        Dim panel As New Target.FrmReportSelNew With {.Tag = "CT"}
        panel.Show()
        Find(panel, "TextBoxOrdernoNew").Tag = 7040
        Find(panel, "TextBoxColorOld").Text = "MIDNIGHT"
        Find(panel, "TextBoxColorNew").Text = "BLACK"
        Using dialogs As New Dialogs("Yes", "=Darker")
            Click(panel, "ButtonSave")
        End Using
        panel.Close()
        Assert.Contains("<Remarks>OldColor:MIDNIGHT   NewColor:BLACK</Remarks>", Column("select Remarks from tbldellog"))
    End Sub

    ' M I S › Merchandiser Order Summary: an order line of two colours, 10 of it shipped, counts the
    ' 10 once over its colour rows.
    <Fact>
    Public Sub TheMerchandiserOrderSummaryCountsALinesShipmentOnce()
        AddOrder(708, 79, 100)
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblAssortHdr (AssortId, OrderId, Color, ColorSlNo, Qty, AssortType, ColorId) values (7081, 7080, 'RED', 1, 60, 'S', 1), (7082, 7080, 'BLUE', 2, 40, 'S', 2)")
        ' The summary reads the costing's process costs and the IPO's trims as well.
        service.ExecuteQuery("insert into tblPreCostProcessDtl (CostNo, Process, Cost_Dzn) values (708, 'WASHING', 12)")
        service.ExecuteQuery("update tblOrderHdr set F_CostNo = 708 where IPONO = 708")
        service.ExecuteQuery("insert into tblTrimSpec (InsertId, Spno, Ipono, OrderId, TrimId, Estimate, Amount) values (7081, 7081, 708, 7080, 1, 100, 50)")
        Target.modCommon.gblCompId = 1
        Using screen As New Target.FormMerchandiserSummaryReport, dialogs As New Dialogs()
            screen.Show()
            Find(screen, "TextBoxBuyer").Tag = 79
            Click(screen, "ButtonLoad")
            Dim grid = Find(screen, "GridMerchandiserOrderSummay15A")
            grid.Row = grid.MaxRows
            grid.Col = 13
            Assert.Equal("10", grid.Text)
        End Using
    End Sub

    ' The Excel order sheet (Excel_Reports.OrderSheetPrint) of an IPO: a line a colour with its
    ' quantity in each size, the factory of its work order, and the packing instructions, saved
    ' under the IPO's number in the folder the report window's Change Path set.
    <Fact>
    Public Sub TheOrderSheetListsEachColourInEachSize()
        AddOrder(705, 76, 300)
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblGenMst (AccId, AccName, ShCode) values (76, 'FACTORY 76', 'F76')")
        service.ExecuteQuery("insert into tblWoHdr (WoNo, OrderId, Ipono, UnitId, ConfimCost) values (76, 7050, 705, 76, 3.25)")
        service.ExecuteQuery("insert into tblAssortHdr (AssortId, OrderId, Color, ColorSlNo, Qty, AssortType) values (7051, 7050, 'RED', 1, 200, 'S'), (7052, 7050, 'BLUE', 2, 100, 'S')")
        service.ExecuteQuery("insert into tblAssortDtl (AssortId, OrderId, Color, ColorSlNo, Qty, ASize, SizeSlNo) values (7051, 7050, 'RED', 1, 120, 'M', 1), (7051, 7050, 'RED', 1, 80, 'L', 2), (7052, 7050, 'BLUE', 2, 100, 'L', 2)")
        service.ExecuteQuery("insert into tblInstDtl (IPONO, Inst, InsType, SlNo) values (705, 'Fold and poly bag', 'P', 1)")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "OrderSheet" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        SaveSetting("Mail", "Path", "CopyFolder", folder)
        Try
            Using New Dialogs()
                Call New Target.Excel_Reports().OrderSheetPrint(705)
            End Using
        Finally
            DeleteSetting("Mail", "Path")
        End Try
        Dim sheet = IO.File.ReadAllLines(folder & "\OrderSheet - 705.Xls")
        Assert.Contains(",Supplier Code,PONO,Image,Factory,ModelNo,ArtNo,Style,Garment,Country,Dest.,Color Code,Fabric,Pack Type,M,L,Total,Total,Ship Date,Factory Price,Buyer Price", sheet)
        Assert.Contains(sheet, Function(line) line.StartsWith(",F76,ORD705-0,,FACTORY 76,") AndAlso line.Contains(",-RED,,Solid,120,80,200,300,"))
        Assert.Contains(sheet, Function(line) line.Contains(",-BLUE,,Solid,0,100,100,"))
        Assert.Contains(sheet, Function(line) line.StartsWith(",Grand Total") AndAlso line.Contains(",120,180,300,300,"))
        Assert.Contains(",,Fold and poly bag,,,,,,,,,,,,,,,,,,", sheet)
        ' The other two formats of the order sheet, which find a colour's sizes by its colour id, are
        ' saved under the IPO's number too.
        service.ExecuteQuery("update tblAssortHdr set ColorId = AssortId where OrderId = 7050")
        IO.File.Delete(folder & "\OrderSheet - 705.Xls")
        SaveSetting("Mail", "Path", "CopyFolder", folder)
        Try
            Using New Dialogs()
                Call New Target.Excel_Reports().OrderSheetPrint_New(705)
                Call New Target.Excel2().OrderSheetPrint(705)
            End Using
        Finally
            DeleteSetting("Mail", "Path")
        End Try
        Assert.Equal({"FactoryOrderSheet - 705.Xls", "OrderSheet - 705.Xls"}, IO.Directory.GetFiles(folder).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
    End Sub

    ' The order sheet's ratio packing section: an assorted colour whose sizes have no ratio yet gets
    ' a ratio total of 0 and no number of packs, and the sheet is still saved.
    <Fact>
    Public Sub TheOrderSheetShowsNoPacksForAColourWithoutRatios()
        AddOrder(709, 80, 120)
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblAssortHdr (AssortId, OrderId, Color, ColorSlNo, Qty, OrderQty, AssortType) values (7091, 7090, 'GREEN', 1, 120, 120, 'R')")
        service.ExecuteQuery("insert into tblAssortDtl (AssortId, OrderId, Color, ColorSlNo, Qty, ASize, SizeSlNo, Ratio) values (7091, 7090, 'GREEN', 1, 60, 'M', 1, 0), (7091, 7090, 'GREEN', 1, 60, 'L', 2, 0)")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "OrderSheet" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        SaveSetting("Mail", "Path", "CopyFolder", folder)
        Try
            Using New Dialogs()
                Call New Target.Excel_Reports().OrderSheetPrint(709)
            End Using
        Finally
            DeleteSetting("Mail", "Path")
        End Try
        Assert.Contains(",,ORD709-0,,,,,STY0,,,,-GREEN,,Assorted,,,0,,,,", IO.File.ReadAllLines(folder & "\OrderSheet - 709.Xls"))
    End Sub

    ' Cost Estimation (Tag CE): View lists the orders, and a double click on one shows its costing
    ' times its quantity as an HTML page in the report window.
    <Fact>
    Public Sub CostEstimationShowsTheOrdersCostsTimesItsQuantity()
        AddOrder(703, 74, 200)
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblSeasonMst (SeasonId, Season) values (74, 'SUMMER 74')")
        service.ExecuteQuery("insert into tblGarmentMst (GarmentId, Garment) values (74, 'SHIRT 74')")
        service.ExecuteQuery("insert into tblCostHdr (CostNo, FabricCost, TrimCost, ProcessCost, OthExp) values (74, 2.5, 1, 0.5, 0.25)")
        service.ExecuteQuery("update tblOrderDtl set SeasonId = 74, GarmentId = 74, CostNo = 74 where IPONO = 703")
        Dim screen As New Target.FrmReportSelNew With {.Tag = "CE"}
        screen.Show()
        Find(screen, "txtBuyerName").Tag = 74
        Click(screen, "ButtonView")
        Dim grid = Find(screen, "AxfpSpreadOrderReview")
        grid.SetActiveCell(2, 1)
        screen.GetType().GetMethod("AxfpSpreadOrderReview_DblClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, {grid, New AxFPSpreadADO._DSpreadEvents_DblClickEvent(2, 1)})
        Application.OpenForms.OfType(Of Target.frmReports)().Last().Close()
        screen.Close()
        Dim page = IO.File.ReadAllText(Application.CommonAppDataPath & "\Report.html")
        Assert.Contains("SHIRT 74", page)
        For Each cost In {"500.00", "200.00", "100.00", "50.00", "850.00"}
            Assert.Contains(">" & cost & " <", page.Replace("</font>", " <").Replace("  <", " <"))
        Next
    End Sub

    ' Order Review (Tag OrderReview): a double click on a listed order shows its trims with what
    ' their purchase orders ordered and received, the rate, the amount received and the vendor.
    <Fact>
    Public Sub OrderReviewShowsWhatTheTrimsPurchaseOrdersOrderedAndReceived()
        AddOrder(706, 77, 100)
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblTrimSpec (InsertId, Spno, OrderId, Ipono, ItemDesc, Estimate, Rate) values (77, 77, 7060, 706, 'BUTTON', 400, 0.1)")
        service.ExecuteQuery("insert into tblGenMst (AccId, AccName) values (77, 'TRIM VENDOR 77')")
        service.ExecuteQuery("insert into tblTrimPurHdr (PoNo, PoDt, DelDt, VendorID) values (77, '2026-12-02', '2026-12-09', 77)")
        service.ExecuteQuery("insert into tblTrimPurDtl (PoNo, POSLNo, SPNO, nQty, nRate) values (77, 1, 77, 400, 0.12)")
        service.ExecuteQuery("insert into tblTrimRecDtl (RecNo, PONo, POSLNo, RecQty) values (77, 77, 1, 250)")
        Dim screen As New Target.FrmReportSelNew With {.Tag = "OrderReview"}
        screen.Show()
        Find(screen, "txtBuyerName").Tag = 77
        Click(screen, "ButtonView")
        Dim grid = Find(screen, "AxfpSpreadOrderReview")
        grid.SetActiveCell(2, 1)
        screen.GetType().GetMethod("AxfpSpreadOrderReview_DblClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, {grid, New AxFPSpreadADO._DSpreadEvents_DblClickEvent(2, 1)})
        Application.OpenForms.OfType(Of Target.frmReports)().Last().Close()
        screen.Close()
        Dim page = IO.File.ReadAllText(Application.CommonAppDataPath & "\Report.html")
        Dim trims = page.Substring(page.IndexOf("Trims Details"))
        For Each value In {"BUTTON&nbsp;", ">400.00<", ">250.00<", ">0.12<", ">30.00<", ">77-02/12/2026<", ">TRIM VENDOR 77<"}
            Assert.Contains(value, trims.Replace("</font>", "<").Replace("</Td>", "<"))
        Next
    End Sub

    ' A report's Mail button (frmReports, Attach): the mail window opens with the report page
    ' attached, Upload adds it to the list, and Send hands the mail to Outlook; To and Subject are
    ' required.
    <Fact>
    Public Sub TheReportMailIsSentWithTheReportAttached()
        IO.File.WriteAllText(Application.CommonAppDataPath & "\Report.html", "<Html><Body>Order Closing</Body></Html>")
        Dim subject = "Report " & Guid.NewGuid().ToString("N")
        Dim report As New Target.frmReports
        report.Show()
        CType(Find(report, "rbatt"), RadioButton).Checked = True
        Click(report, "Txt_Mail")
        Dim mail = Application.OpenForms.OfType(Of Target.FrmOutlookMail)().Single()
        Using dialogs As New Dialogs()
            Click(mail, "Button1")
            Find(mail, "TxtTo").Text = "buyer@example.com"
            Find(mail, "TxtSub").Text = subject
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(mail, "LinkLabel1"), {New LinkLabelLinkClickedEventArgs(Nothing)})
            Click(mail, "Button1")
            Assert.Equal({": Select the To Address", ": Mail Successfully Send"}, dialogs.Seen.Select(Function(x) x.Substring(x.IndexOf(":"))).ToArray())
        End Using
        mail.Close()
        report.Close()
        Dim sent = IO.Directory.GetFiles(IO.Path.Combine(IO.Path.GetTempPath(), "Outbox")).Select(Function(f) IO.File.ReadAllText(f)).Single(Function(t) t.Contains(subject))
        Assert.Contains("To: buyer@example.com", sent)
        Assert.Contains("Attachment: " & Application.CommonAppDataPath & "\Report.html", sent)
    End Sub

    ' A DOS-style report previewed in Windows (DosPrint.DisplayReport, which passes one byte past
    ' its output): a line is a paragraph of the RTF the preview loads, and no zero byte is written.
    <Fact>
    Public Sub APreviewedDosReportKeepsEachLine()
        Dim file = IO.Path.GetTempFileName()
        Call New Target.WIndowsPrint().ConvetToRTF(Text.Encoding.ASCII.GetBytes("Style 12" & vbLf & "Qty 40" & vbLf & Chr(0)), file)
        Dim preview As New RichTextBox
        preview.LoadFile(file)
        Assert.Contains("Qty 40", preview.Lines)
        Assert.DoesNotContain(CByte(0), IO.File.ReadAllBytes(file))
    End Sub

End Class
