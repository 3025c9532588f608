Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports Target

' The purchase, inventory and logistics screens against the server stand-in, driven through their
' own toolbars and handlers as a user runs them.
<Collection("WovenService")>
Public Class PurchaseTests
    Implements IClassFixture(Of WovenServiceFixture)
    ''' <summary>
    ''' The fixture shared by the "WovenService" collection; Run sends every query through its
    ''' Service(), so every test in the class reads and writes the same database.
    ''' </summary>
    Private ReadOnly Server As WovenServiceFixture

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the culture, the program's global company and
    ''' user and the seed rows are set again before every test. "insert or ignore" lets the seed
    ''' rows already left by an earlier test pass without error.
    ''' </summary>
    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
        ' The program reads and writes dates as day/month/year, its users' regional setting.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        ' The screens read these globals as the current company and user. gDate is today, in the
        ' same day/month/year form the culture gives.
        gblCompDet.CompanyId = 1 : gblCompDet.Company = "TARGET GARMENTS" : gblCompId = 1
        gblUserId = 1 : gblUserName = "ADMIN" : gblUserDet.strUserName = "ADMIN" : gDate = Today.ToString("dd/MM/yyyy")
        ' Supplier 501 and trim 601 are the vendor and item that most tests order, receive and
        ' issue.
        Run("insert or ignore into tblGenMst (AccId, AccName, AccType) values (501, 'SUPPLIER ONE', 'O')")
        Run("insert or ignore into tblTrimMst (TrimId, ItemCode, ItemDesc, Rate, UOMId) values (601, 'OTH1', 'PACKING TAPE', 2.5, 1)")
    End Sub

    ''' <summary>
    ''' Sends raw SQL to the service and reads its XML answer into a DataSet. A statement that
    ''' returns no rows yields no table, so an empty DataTable is handed back, and callers of
    ''' inserts and updates can ignore the result.
    ''' </summary>
    Private Function Run(ByVal sql As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(Server.Service().ExecuteQuery(sql)))
        Return If(ds.Tables.Count = 0, New DataTable, ds.Tables(0))
    End Function

    ' A control or field of a screen (the designer's Friend members) by its name.
    Private Shared Function Member(ByVal o As Object, ByVal name As String) As Object
        ' NonPublic reaches the designer's Friend members, and IgnoreCase lets a test write a
        ' control's name in any case.
        Const Any = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
        Dim p = o.GetType().GetProperty(name, Any)
        ' The property is tried first because VB exposes WithEvents controls as properties over a
        ' hidden field. The field is read only when no property matches. A name that matches
        ' neither makes GetField return Nothing, and the call throws.
        Return If(p IsNot Nothing, p.GetValue(o), o.GetType().GetField(name, Any).GetValue(o))
    End Function

    ''' <summary>
    ''' Presses a toolbar button the way a user does. It finds the button by its Tag and calls the
    ''' screen's own private click handler with that button, so every prompt and save the handler
    ''' runs happens on the test's thread. First throws when no button carries the tag.
    ''' </summary>
    Private Shared Sub Click(ByVal form As Form, ByVal tag As String)
        Dim bar = CType(Member(form, "tbrGeneral"), ToolBar)
        ' CStr of an untagged button gives Nothing, which compares as an empty string and never
        ' matches a non-empty tag.
        Dim button = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = tag)
        form.GetType().GetMethod("tbrGeneral_ButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {bar, New ToolBarButtonClickEventArgs(button)})
    End Sub

    ' The texts of a row's cells, joined by "|".
    Private Shared Function Cells(ByVal grid As Object, ByVal row As Integer, ByVal ParamArray cols() As Integer) As String
        ' The grid is late bound, so GetText is the spread control's own call: column first, then
        ' row, with the value written into v. For example, columns 2, 3 and 5 holding 601, PACKING
        ' TAPE and 10 give "601|PACKING TAPE|10".
        Return String.Join("|", cols.Select(Function(c)
                                                Dim v As Object = Nothing
                                                grid.GetText(c, row, v)
                                                Return CStr(v)
                                            End Function))
    End Function

    ''' <summary>
    ''' Calls a screen's method by name, public or private, with the given arguments. A name with
    ''' overloads makes GetMethod throw; a missing name leaves Nothing to invoke.
    ''' </summary>
    Private Shared Sub Invoke(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object)
        o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(o, args)
    End Sub

    ' Add, Save; the saved order opened again (as its lookup opens it); Delete with a reason.
    <Fact>
    Public Sub OtherPurchaseSavesRetrievesAndDeletesAnOrder()
        Dim f As New frmOthPurchase
        f.Show()
        ' Every message the Add and Save raise ends up in Seen. The assertion therefore searches
        ' the joined texts for the save's message among any others.
        Using d As New Dialogs("OK", "No")
            Click(f, "Add")
            ' The vendor lookup's result is set by hand: Text is what the user sees, and Tag is
            ' the AccId that the save stores as VendorID.
            Member(f, "txtVendor").Text = "SUPPLIER ONE" : Member(f, "txtVendor").Tag = 501
            With Member(f, "grdDetails")
                ' Row 1 of the detail grid: column 1 ticks the line, 2 is the TrimId, 3 its
                ' description, 5 the quantity, 6 the unit, 7 the rate and 8 the amount. 10 × 2.5 =
                ' 25 keeps the amount consistent with quantity and rate.
                .SetText(1, 1, 1) : .SetText(2, 1, 601) : .SetText(3, 1, "PACKING TAPE")
                .SetText(5, 1, 10) : .SetText(6, 1, "NOS") : .SetText(7, 1, 2.5) : .SetText(8, 1, 25)
            End With
            Member(f, "txtSupp").Text = "FACTORY TWO"
            Click(f, "Save")
            Assert.Contains("Records Saved", String.Join("|", d.Seen))
        End Using
        f.Close()
        ' Other tests also leave orders for vendor 501, so the highest PoNo is taken as the order
        ' just saved.
        Dim hdr = Run("select PoNo, PurNo, PoType, VendorID, TotAmt from tblTrimPurHdr where VendorID = 501 order by PoNo desc").Rows(0)
        ' PoType "O" is the type this screen gives its orders.
        Assert.Equal("O|501", hdr("PoType") & "|" & hdr("VendorID"))
        Dim lines = Run("select TrimId, nQty, nRate, Amount from tblTrimPurDtl where PoNo = " & hdr("PoNo")).Rows
        Assert.Equal("601|10|2.5|25", lines(0)("TrimId") & "|" & lines(0)("nQty") & "|" & lines(0)("nRate") & "|" & lines(0)("Amount"))

        f = New frmOthPurchase
        f.Show()
        ' Tag is set as the order lookup leaves it, before RetrieveEdit loads the order by the
        ' same number.
        Member(f, "txtPoNo").Tag = hdr("PoNo")
        Invoke(f, "RetrieveEdit", CLng(hdr("PoNo")))
        ' The amount reads back with four places ("25.0000"), while the quantity stays "10".
        Assert.Equal("601|PACKING TAPE|10|25.0000", Cells(Member(f, "grdDetails"), 1, 2, 3, 5, 8))
        Assert.Equal("FACTORY TWO", Member(f, "txtSupp").Text)
        ' Per the heading, the delete asks for a reason; "=wrong supplier" stands in the list of
        ' replies between the confirmation and the final OK.
        Using d As New Dialogs("Yes", "=wrong supplier", "OK")
            Click(f, "Delete")
            Assert.Contains("Records Deleted", String.Join("|", d.Seen))
        End Using
        f.Close()
        ' Only the detail rows are checked; none may remain for the deleted order.
        Assert.Equal(0, Run("select * from tblTrimPurDtl where PoNo = " & hdr("PoNo")).Rows.Count)
    End Sub
    ' Two orders saved through the screen, Search, and the second row of its list (the older order)
    ' picked: that order opens with its own number, dates and line.
    <Fact>
    Public Sub OtherPurchaseSearchReopensTheOrderPickedFromTheList()
        Dim f As New frmOthPurchase
        f.Show()
        ' Quantity 10 goes first: that order is dated today−10 and due today+10, and it gets the
        ' lower PoNo. Quantity 20 is dated today−20 and due today+20.
        For Each qty In {10, 20}
            Using d As New Dialogs("OK", "No")
                Click(f, "Add")
                Member(f, "txtVendor").Text = "SUPPLIER ONE" : Member(f, "txtVendor").Tag = 501
                Member(f, "txtPoDT").Value = Today.AddDays(-qty) : Member(f, "txtDelDt").Value = Today.AddDays(qty)
                With Member(f, "grdDetails")
                    .SetText(1, 1, 1) : .SetText(2, 1, 601) : .SetText(3, 1, "PACKING TAPE")
                    .SetText(5, 1, qty) : .SetText(6, 1, "NOS") : .SetText(7, 1, 2.5) : .SetText(8, 1, qty * 2.5)
                End With
                Click(f, "Save")
                Assert.Contains("Records Saved", String.Join("|", d.Seen))
            End Using
        Next
        ' In descending PoNo order, row 1 is the second newest order, the quantity-10 one saved
        ' first.
        Dim older = Run("select PurNo from tblTrimPurHdr order by PoNo desc").Rows(1)
        ' Click("Help") shows the lookup modally and does not return until the lookup closes. A
        ' Windows Forms timer ticks on the same thread inside that modal loop, so the timer is
        ' what finds and answers the lookup.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   ' Ticks that come before the lookup is visible find nothing and
                                   ' wait another 200 ms.
                                   Dim help = Application.OpenForms.OfType(Of frmHelp)().FirstOrDefault(Function(h) h.Visible)
                                   If help Is Nothing Then Return
                                   ' The timer stops before acting, so a later tick cannot answer
                                   ' the lookup a second time while the Enter is handled.
                                   timer.Stop()
                                   Dim list = CType(Member(help, "lstView"), ListView)
                                   list.Items(1).Selected = True
                                   ' OnKeyDown is protected, so it is reached by reflection on
                                   ' Control. Raising Enter on the list with row 1 selected picks
                                   ' that row the way a key press does.
                                   GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {New KeyEventArgs(Keys.Enter)})
                               End Sub
        timer.Start()
        Click(f, "Help")
        ' Click returns only after the lookup has closed, so the timer has no work left.
        timer.Dispose()
        ' Trim removes any padding the stored PurNo carries before it is compared with the text
        ' box.
        Assert.Equal(Trim(older("PurNo")), Member(f, "txtPoNo").Text)
        ' .Date drops the time of day the pickers hold, and both sides turn into their default
        ' string form, so the quantity-10 order's dates must be exactly today−10 and today+10.
        Assert.Equal(Today.AddDays(-10) & "|" & Today.AddDays(10), Member(f, "txtPoDT").Value.Date & "|" & Member(f, "txtDelDt").Value.Date)
        Assert.Equal("601|PACKING TAPE|10|25.0000", Cells(Member(f, "grdDetails"), 1, 2, 3, 5, 8))
        f.Close()
    End Sub
    ' An imported order keeps the currency picked for it when the mouse leaves the source box.
    <Fact>
    Public Sub AnImportedOtherPurchaseKeepsItsCurrency()
        Dim f As New frmOthPurchase
        f.Show()
        Click(f, "Add")
        Member(f, "cboSource").Text = "Imported"
        Member(f, "txtCurr").Text = "USD"
        ' The source and currency are both set first. Then the MouseLeave handler is called as if
        ' the pointer had left the box, and the currency picked must survive it.
        Invoke(f, "cboSource_MouseLeave", Member(f, "cboSource"), EventArgs.Empty)
        Assert.Equal("USD", Member(f, "txtCurr").Text)
        f.Close()
    End Sub
    ' Print, Format2, of an approved order of two lines, one bought for IPO 903's trim
    ' specification: the report is handed the order, its lines, its supplier, where it goes, the
    ' IPO and style, the company's prefix and code and the user who prepared it.
    <Fact>
    Public Sub OtherPurchaseFormat2PrintsTheOrderWithItsLinesSupplierIposAndPrefix()
        ' IPO 903 of style ST-7, with trim specification 51 for trim 601; these are what the IPONO
        ' and STYLE parameters must show.
        Run("insert or ignore into tblOrderHdr (IPONO, CompanyId, BuyerId, StyleNo) values (903, 1, 702, 'ST-7')")
        Run("insert or ignore into tblTrimSpec (InsertId, Spno, Ipono, OrderId, TrimId, Estimate, Qty_UOMID, Rate, Rate_UOMId, Source) values (51, 51, 903, 803, 601, 50, 1, 2, 1, 'LS')")
        Run("insert or ignore into tblTrimMst (TrimId, ItemCode, ItemDesc, Rate, UOMId) values (602, 'OTH2', 'CARTON BOX', 4, 1)")
        ' The company's prefix flag 'Y' and code 'OPO' are what the Prefix and PoCode parameters
        ' must carry.
        Run("update tblParameters set TrimPoNoPrefix = 'Y', TrimPoCode = 'OPO' where CompanyId = 1")
        Dim poNo = NewOrder()
        ' 65 is the first line's 25 plus the second line's 40 (10 × 4). EntryId 1 names the user
        ' who prepared the order.
        Run("update tblTrimPurHdr set Approved = 'Y', EntryId = 1, TotAmt = 65, NetAmt = 65 where PoNo = " & poNo)
        Run("update tblTrimPurDtl set SPNO = 51 where PoNo = " & poNo)
        Run("insert into tblTrimPurDtl (PoNo, POSLNo, TrimId, nQty, nRate, Amount, Unit) values (" & poNo & ", 2, 602, 10, 4, 40, 'NOS')")
        ' "RADCry" is the option for Format2, which opens the Crystal viewer.
        PrintOrder(poNo, "RADCry")
        ' The last viewer opened is the one this print produced.
        Dim viewer = Application.OpenForms.OfType(Of frmCryReport)().Last()
        Dim report = CType(Member(viewer, "crv"), CrystalDecisions.Windows.Forms.CrystalReportViewer).ReportSource
        ' The data set handed to the report holds, in order: the header with the company name, the
        ' lines, the supplier, and where the goods go.
        Dim data As DataSet = report.XmlData
        Assert.Equal("O|65|TARGET GARMENTS", data.Tables(0).Rows(0)("PoType") & "|" & data.Tables(0).Rows(0)("NetAmt") & "|" & data.Tables(0).Rows(0)("Company"))
        Assert.Equal("PACKING TAPE|10|25;CARTON BOX|10|40", String.Join(";", data.Tables(1).Rows.Cast(Of DataRow).Select(Function(r) r("ItemDesc") & "|" & r("nQty") & "|" & r("Amount"))))
        ' NewOrder's Type 'C' with ToUnit 1 sends the goods to the company, so DeliveryTo reads
        ' the company's name.
        Assert.Equal("SUPPLIER ONE|TARGET GARMENTS", data.Tables(2).Rows(0)("AccName") & "|" & data.Tables(3).Rows(0)("DeliveryTo"))
        ' The name/value pairs become a dictionary so each parameter can be read by its key; a
        ' repeated name would make ToDictionary throw.
        Dim given = CType(report.Parameters(), List(Of KeyValuePair(Of String, String))).ToDictionary(Function(p) p.Key, Function(p) p.Value)
        ' preparedby comes out as "Administrator", not the global user name "ADMIN", with EntryId
        ' set to 1 on the order.
        Assert.Equal("903|ST-7|Y|OPO|Administrator", String.Join("|", {"IPONO", "STYLE", "Prefix", "PoCode", "preparedby"}.Select(Function(k) given(k))))
        viewer.Close()
    End Sub
    ' Print, Format2, of an order bought for two IPOs of styles ST-17 and ST-1: each IPO and style
    ' is handed to the report, though one style's text holds the other's.
    <Fact>
    Public Sub OtherPurchaseFormat2ListsEveryIpoAndStyleItWasBoughtFor()
        ' "ST-1" is contained in "ST-17", so a text search of the style list could take the second
        ' as already present; both must still be listed.
        Run("insert or ignore into tblOrderHdr (IPONO, CompanyId, BuyerId, StyleNo) values (905, 1, 702, 'ST-17'), (906, 1, 702, 'ST-1')")
        Run("insert or ignore into tblTrimSpec (InsertId, Spno, Ipono, OrderId, TrimId, Estimate, Qty_UOMID, Rate, Rate_UOMId, Source) values (55, 55, 905, 805, 601, 50, 1, 2, 1, 'LS'), (56, 56, 906, 806, 601, 50, 1, 2, 1, 'LS')")
        Dim poNo = NewOrder()
        Run("update tblTrimPurHdr set Approved = 'Y' where PoNo = " & poNo)
        Run("update tblTrimPurDtl set SPNO = 55 where PoNo = " & poNo)
        ' The second line is tied to specification 56, so the order is bought for IPOs 905 and
        ' 906.
        Run("insert into tblTrimPurDtl (PoNo, POSLNo, TrimId, nQty, nRate, Amount, Unit, SPNO) values (" & poNo & ", 2, 601, 10, 2.5, 25, 'NOS', 56)")
        PrintOrder(poNo, "RADCry")
        Dim viewer = Application.OpenForms.OfType(Of frmCryReport)().Last()
        Dim given = CType(CType(Member(viewer, "crv"), CrystalDecisions.Windows.Forms.CrystalReportViewer).ReportSource.Parameters(), List(Of KeyValuePair(Of String, String))).ToDictionary(Function(p) p.Key, Function(p) p.Value)
        ' Both IPOs and both styles are listed, joined by ", ", in IPO order.
        Assert.Equal("905, 906|ST-17, ST-1", given("IPONO") & "|" & given("STYLE"))
        viewer.Close()
    End Sub
    ' Print with Format1 (the HTML order) of an order whose goods go to a unit: its lines, its total
    ' and, under "Goods to be Delivered", the unit's name.
    <Fact>
    Public Sub OtherPurchaseFormat1PrintsTheOrderWithTheUnitItGoesTo()
        ' AccType 'U' makes FACTORY TWO a unit that goods can be sent to.
        Run("insert or ignore into tblGenMst (AccId, AccName, AccType) values (502, 'FACTORY TWO', 'U')")
        Dim poNo = NewOrder()
        ' ToUnit 502 with Type 'U' sends the goods to that unit. Curr INR with NetAmt 25 is
        ' expected on the page as "INR 25.00".
        Run("update tblTrimPurHdr set Approved = 'Y', Curr = 'INR', TotAmt = 25, NetAmt = 25, ToUnit = 502, Type = 'U' where PoNo = " & poNo)
        PrintOrder(poNo, "RdBtnHTML")
        ' Format1 opens a frmReports window, which is closed. The HTML it wrote to the common
        ' application data folder is then read.
        Application.OpenForms.OfType(Of frmReports)().Last().Close()
        Dim page = IO.File.ReadAllText(Application.CommonAppDataPath & "\Report.html")
        Assert.Contains("PACKING TAPE", page)
        Assert.Contains("INR 25.00", page)
        ' The unit's name must follow the "Goods to be Delivered" caption in the very next table
        ' row, written in this exact markup.
        Assert.Contains("Goods to be Delivered : </FONT> </TD></TR><TR><TD><Font Face=Verdana size=1 color=Black>FACTORY TWO</FONT>", page)
    End Sub
    ' The order opened as its lookup opens it (number and vendor), printed in the format of the
    ' option named, "Do U Want Print ?" answered Yes.
    Private Sub PrintOrder(ByVal poNo As Long, ByVal format As String)
        Dim f As New frmOthPurchase
        f.Show()
        ' The same Tag and RetrieveEdit call that the order lookup's path uses; the vendor Tag is
        ' then set as the lookup gives it.
        Member(f, "txtPoNo").Tag = poNo
        Invoke(f, "RetrieveEdit", poNo)
        Member(f, "txtVendor").Tag = 501
        ' format is the name of one of the screen's format option buttons; checking it chooses how
        ' Print renders.
        Member(f, format).Checked = True
        Using d As New Dialogs("Yes")
            Click(f, "Print")
            ' The print question must be the only message; if any other appears, the failure shows
            ' every text seen.
            Assert.True(d.Seen.Count = 1, String.Join("|", d.Seen))
        End Using
        f.Close()
    End Sub
    ' An order of 10 tapes to receive against.
    Private Function NewOrder() As Long
        ' The next number is the highest PoNo plus 1, or 1 on an empty table through ifnull. PurNo
        ' takes the same value.
        Dim poNo = CLng(Run("select ifnull(max(PoNo), 0) + 1 from tblTrimPurHdr").Rows(0)(0))
        ' The order is dated yesterday, due today, for vendor 501 and sent to the company (ToUnit
        ' 1, Type 'C'). Its single line is 10 of trim 601 at 2.5, amounting to 25.
        Run("insert into tblTrimPurHdr (PoNo, PurNo, PoType, PoDt, DelDt, VendorID, CompanyID, ToUnit, Type) values (" & poNo & ", " & poNo & ", 'O', date('now', '-1 day'), date('now'), 501, 1, 1, 'C')")
        Run("insert into tblTrimPurDtl (PoNo, POSLNo, TrimId, nQty, nRate, Amount, Unit) values (" & poNo & ", 1, 601, 10, 2.5, 25, 'NOS')")
        Return poNo
    End Function

    ' Add, the order's lines to receive, Save; more than the order (no allowance) is refused.
    <Fact>
    Public Sub OtherReceiptSavesWhatIsReceivedAndRefusesMoreThanTheOrder()
        Dim poNo = NewOrder()
        Dim f As New frmOthReceipt
        f.Show()
        Click(f, "Add")
        Member(f, "txtVendor").Text = "SUPPLIER ONE" : Member(f, "txtVendor").Tag = 501
        Member(f, "txtPoNo").Text = poNo : Member(f, "txtPoNo").Tag = poNo
        Member(f, "DateTimePickerPoDt").Value = Today.AddDays(-1)
        Member(f, "txtDcNo").Text = "DC-7"
        ' RetrieveNew fills the grid with the order's lines. Column 4 is the quantity ordered
        ' (10), 5 what is already received (0) and 7 the balance (10).
        Invoke(f, "RetrieveNew", CInt(poNo))
        Dim grid = Member(f, "grdDetails")
        Assert.Equal("601|PACKING TAPE|10|0|10", Cells(grid, 1, 2, 3, 4, 5, 7))
        ' Row 1 is ticked and column 6, the quantity received now, is set to 12. 12 is more than
        ' the 10 ordered with no allowance, so the save is refused.
        grid.SetText(1, 1, 1) : grid.SetText(6, 1, 12)
        Using d As New Dialogs("OK")
            Click(f, "Save")
            Assert.Contains("Rec. Qty. Could not be more than 0% order Qty", String.Join("|", d.Seen))
        End Using
        ' 4 is within the 10 ordered, so the second save goes through.
        grid.SetText(6, 1, 4)
        Using d As New Dialogs("OK", "Cancel")
            Click(f, "Save")
            Assert.Contains("Record Saved", String.Join("|", d.Seen))
        End Using
        f.Close()
        Dim rec = Run("select H.DCNO, D.TrimID, D.RecQty from tblTrimRecHdr H join tblTrimRecDtl D on D.RecNo = H.RecNo where H.PONo = " & poNo).Rows(0)
        Assert.Equal("DC-7|601|4", rec("DCNO") & "|" & rec("TrimID") & "|" & rec("RecQty"))
        Dim again As New frmOthReceipt
        again.Show()
        Invoke(again, "RetrieveNew", CInt(poNo))
        ' A fresh screen sees the saved receipt: 10 ordered, 4 received, balance 10 − 4 = 6.
        Assert.Equal("10|4|6", Cells(Member(again, "grdDetails"), 1, 4, 5, 7))
        again.Close()
    End Sub
    ' Edit of yesterday's receipt, opened as its number's lookup opens it (the PO date keeps the
    ' picker's today), saves the changed quantity.
    <Fact>
    Public Sub AnOtherReceiptOfYesterdayIsEditedAndSaved()
        Dim poNo = NewOrder()
        ' The next receipt number is the highest RecNo plus 1, so the seeded receipt cannot clash
        ' with earlier tests' receipts.
        Dim recNo = CLng(Run("select ifnull(max(RecNo), 0) + 1 from tblTrimRecHdr").Rows(0)(0))
        ' RecType 'O' marks a receipt of other purchases. It is dated yesterday, with the same DC,
        ' on NewOrder's order.
        Run("insert into tblTrimRecHdr (RecNo, RecSNo, PONo, RecDt, DCNO, DCDt, RecType) values (" & recNo & ", " & recNo & ", " & poNo & ", date('now', '-1 day'), 'DC-8', date('now', '-1 day'), 'O')")
        Run("insert into tblTrimRecDtl (RecNo, RecSLNO, PONo, POSLNo, TrimID, RecQty, Unit) values (" & recNo & ", 1, " & poNo & ", 1, 601, 3, 'NOS')")
        Dim f As New frmOthReceipt
        f.Show()
        Click(f, "Edit")
        Member(f, "txtVendor").Text = "SUPPLIER ONE" : Member(f, "txtVendor").Tag = 501
        Member(f, "txtPoNo").Text = poNo : Member(f, "txtPoNo").Tag = poNo
        Member(f, "txtGrNo").Text = recNo : Member(f, "txtGrNo").Tag = recNo
        Member(f, "txtDcNo").Text = "DC-8"
        Member(f, "txtGrDt").Value = Today.AddDays(-1) : Member(f, "txtDcDt").Value = Today.AddDays(-1)
        ' With the vendor, order and receipt set as their lookups set them, RetrieveEdit loads the
        ' seeded receipt's line (3 received). Column 6 is then changed to 5.
        Invoke(f, "RetrieveEdit", recNo)
        Member(f, "grdDetails").SetText(6, 1, 5)
        Using d As New Dialogs("OK", "Cancel")
            Click(f, "Save")
            Assert.Contains("Record Saved", String.Join("|", d.Seen))
        End Using
        f.Close()
        ' CDbl lets the stored quantity compare as a number whatever form it comes back in.
        Assert.Equal(5.0, CDbl(Run("select RecQty from tblTrimRecDtl where RecNo = " & recNo).Rows(0)(0)))
    End Sub
    ' Trim Receipt, Fix Qty: 100 received at 10% over an order's lines of 30 (already QC-passed),
    ' 95 and 50 of one trim: the passed line stays Close, the next takes no more than the 100 and
    ' the last gets nothing and is left unticked.
    <Fact>
    Public Sub TrimReceiptFixQtySpreadsNoMoreThanIsReceivedOverTheOpenLines()
        Dim poNo = NewOrder()
        Run("update tblTrimPurDtl set nQty = 30 where PoNo = " & poNo)
        ' The order now has three lines of trim 601: 30, 95 and 50.
        Run("insert into tblTrimPurDtl (PoNo, POSLNo, TrimId, nQty, Unit) values (" & poNo & ", 2, 601, 95, 'NOS'), (" & poNo & ", 3, 601, 50, 'NOS')")
        ' Tag is set before Show, so it is in place when the screen loads.
        Dim f As New frmTrimReceipt With {.Tag = "TRIMRECEIPT"}
        f.Show()
        Click(f, "Add")
        Member(f, "txtPoNo").Tag = poNo
        Invoke(f, "RetrieveNew", poNo)
        Dim grid = Member(f, "grdDetails")
        grid.SetText(1, 1, "Close")
        ' lblFixQty_Click opens the Fix Qty panel. Column 8 of its row is the quantity received
        ' (100) and column 9 the allowance percent (10).
        Invoke(f, "lblFixQty_Click", f, EventArgs.Empty)
        Member(f, "grdOrder").SetText(8, 1, 100) : Member(f, "grdOrder").SetText(9, 1, 10)
        Invoke(f, "cmdFFix_Click", f, EventArgs.Empty)
        Assert.Equal("Close|0.000 1|100 0|0", String.Join(" ", {1, 2, 3}.Select(Function(r) Cells(grid, r, 1, 11))))
        f.Close()
    End Sub
    ' Trim Receipt, Edit, Fix Qty: the order's lines of 30 and 50 of one trim; another receipt took
    ' 5 of the first, this one 10 and 20. The panel shows 80 ordered, 5 already received and this
    ' receipt's 30, which Fix Qty spreads again over the lines' balances of 25 and 50.
    <Fact>
    Public Sub TrimReceiptEditFixQtyCountsOnlyTheOtherReceiptsAsAlreadyReceived()
        Dim poNo = NewOrder()
        Run("update tblTrimPurDtl set nQty = 30 where PoNo = " & poNo)
        Run("insert into tblTrimPurDtl (PoNo, POSLNo, TrimId, nQty, Unit) values (" & poNo & ", 2, 601, 50, 'NOS')")
        Dim recNo = CLng(Run("select ifnull(max(RecNo), 0) + 1 from tblTrimRecHdr").Rows(0)(0))
        Run("insert into tblTrimRecHdr (RecNo, RecSNo, PONo, RecDt, RecType) values (" & recNo & ", " & recNo & ", " & poNo & ", date('now'), 'T'), (" & recNo + 1 & ", " & recNo + 1 & ", " & poNo & ", date('now'), 'T')")
        Run("insert into tblTrimRecDtl (RecNo, RecSLNO, PONo, POSLNo, TrimID, RecQty, Unit) values (" & recNo & ", 1, " & poNo & ", 1, 601, 5, 'NOS'), " &
            "(" & recNo + 1 & ", 1, " & poNo & ", 1, 601, 10, 'NOS'), (" & recNo + 1 & ", 2, " & poNo & ", 2, 601, 20, 'NOS')")
        Dim f As New frmTrimReceipt With {.Tag = "TRIMRECEIPT"}
        f.Show()
        Click(f, "Edit")
        Member(f, "txtPoNo").Tag = poNo
        Member(f, "txtGrNo").Tag = recNo + 1
        ' Both Tags are set as the lookups leave them, then RetrieveEdit loads receipt recNo + 1.
        Invoke(f, "RetrieveEdit", recNo + 1)
        Invoke(f, "lblFixQty_Click", f, EventArgs.Empty)
        ' The panel's row: ordered 30 + 50 = 80, already received 5 (only the other receipt), and
        ' this receipt's 10 + 20 = 30.
        Assert.Equal("80.00|5.00|30", Cells(Member(f, "grdOrder"), 1, 6, 7, 8))
        Invoke(f, "cmdFFix_Click", f, EventArgs.Empty)
        Assert.Equal("25|5", Cells(Member(f, "grdDetails"), 1, 11) & "|" & Cells(Member(f, "grdDetails"), 2, 11))
        f.Close()
    End Sub
    ' Other Issues (frmTrimGeneralIssues as the menu opens it): Add; an issue of 30 above the stock of
    ' 20 is cleared and flashes the banner, on the screen's own thread, back to its colour, each time
    ' it is entered; Save takes the quantity out of stock, the saved issue shows again with the unit
    ' the item is issued in, Delete puts it back. No thread of the closed screen keeps the program
    ' running.
    <Fact>
    Public Sub OtherIssuesSavesAnIssueOutOfStockAndDeleteReturnsIt()
        ' Trim 601 is given a stock of 20, issued in NOS.
        Run("update tblTrimMst set StockQty = 20, Unit = 'NOS' where TrimId = 601")
        Dim f As New frmTrimGeneralIssues With {.Tag = "Other"}
        f.Show()
        Click(f, "Add")
        Member(f, "tbCompany").Text = "TARGET GARMENTS" : Member(f, "tbCompany").Tag = 1
        Member(f, "tbissuedto").Text = "MAIN UNIT" : Member(f, "tbissuedto").Tag = 1
        Member(f, "tbpurpose").Text = "PACKING"
        With Member(f, "grdDetails")
            ' Cells are set through Row, Col and Text. CellTag carries TrimId 601 as the item
            ' lookup would, column 8 shows the stock of 20 and column 11 the unit. SetActiveCell
            ' then moves to column 9, the quantity to issue.
            .Row = 1 : .Col = 1 : .Text = "1"
            .Col = 3 : .Text = "PACKING TAPE" : .CellTag = 601
            .Col = 8 : .Text = "20"
            .Col = 11 : .Text = "NOS"
            .SetActiveCell(9, 1)
        End With
        ' P2 is the banner and D the screen's flashing thread. Each banner colour change records
        ' the managed id of the thread that made it.
        Dim banner = CType(Member(f, "P2"), Panel), flash = CType(Member(f, "D"), Threading.Thread), threads As New Concurrent.ConcurrentQueue(Of Integer)
        AddHandler banner.BackColorChanged, Sub() threads.Enqueue(Threading.Thread.CurrentThread.ManagedThreadId)
        ' The queue is never cleared, so the counts are running totals: the second entry of 30
        ' adds six more changes to the first six.
        For Each flashes In {6, 12}
            Member(f, "grdDetails").SetText(9, 1, "30")
            ' Key code 13 is Enter, raised on the grid as a user confirming the quantity cell.
            Invoke(f, "grdDetails_KeyDownEvent", f, New AxFPSpreadADO._DSpreadEvents_KeyDownEvent(13, 0))
            Dim until = Now.AddSeconds(10)
            ' Messages are pumped for up to ten seconds, so changes sent to the screen's thread
            ' can run. The wait ends once every change has arrived and the flash thread's state
            ' has Suspended set.
            Do Until (threads.Count = flashes AndAlso (flash.ThreadState And Threading.ThreadState.Suspended) <> 0) OrElse Now > until
                Application.DoEvents()
            Loop
            ' Every colour change must have run on the test's thread, which owns the screen.
            Assert.Equal(Enumerable.Repeat(Threading.Thread.CurrentThread.ManagedThreadId, flashes), threads)
            Assert.Equal(Drawing.Color.RoyalBlue, banner.BackColor)
            ' The quantity 30 was cleared to 0 because it is more than the 20 in stock.
            Assert.Equal("0", Cells(Member(f, "grdDetails"), 1, 9))
        Next
        ' 3 is within the stock, so the save goes through and stock becomes 20 − 3 = 17.
        Member(f, "grdDetails").SetText(9, 1, "3")
        Using d As New Dialogs("OK", "Cancel")
            Click(f, "Save")
            Assert.Contains("Record Saved", String.Join("|", d.Seen))
        End Using
        f.Close()
        ' After Close, the flash thread must be either finished or a background thread; a live
        ' foreground thread would keep the process running.
        Assert.False(flash.IsAlive AndAlso Not flash.IsBackground)
        Dim issueNo = Run("select max(IssueNo) from tblTrimIssueHdr").Rows(0)(0)
        Assert.Equal("17", CStr(Run("select StockQty from tblTrimMst where TrimId = 601").Rows(0)(0)))
        f = New frmTrimGeneralIssues
        f.Show()
        ' DisplayDetails loads the issue whose number is in this Tag, as the issue lookup leaves
        ' it.
        Member(f, "tbissuedno").Tag = issueNo
        Invoke(f, "DisplayDetails")
        Assert.Equal("MAIN UNIT|PACKING", Member(f, "tbissuedto").Text & "|" & Member(f, "tbpurpose").Text)
        ' The saved line reads back with its quantity 3 and the unit NOS from column 11.
        Assert.Equal("PACKING TAPE|3|NOS", Cells(Member(f, "grdDetails"), 1, 3, 9, 11))
        Using d As New Dialogs("Yes", "=issued twice", "OK")
            Click(f, "Delete")
            Assert.Contains("Record Deleted", String.Join("|", d.Seen))
        End Using
        f.Close()
        ' Deleting the issue puts the 3 back, and stock returns to 20.
        Assert.Equal("20", CStr(Run("select StockQty from tblTrimMst where TrimId = 601").Rows(0)(0)))
    End Sub
    ' LC Request: a factory FOB above the buyer's in the same currency is refused; Add and Save
    ' keep the request with its order, which the screen reads back.
    <Fact>
    Public Sub LCRequestSavesARequestForAnOrderAndRefusesAFactoryFOBAboveTheBuyers()
        Run("insert or ignore into tblBuyerMst (BuyerId, Buyer) values (701, 'NORD MODE')")
        Run("insert or ignore into tblGenMst (AccId, AccName, AccType) values (502, 'FACTORY TWO', 'U')")
        Run("insert or ignore into tblOrderDtl (OrderId, IPONO, BuyerId, OrderNo, Style, Qty, Rate, Curr, Dest, ShipMode) values (801, 901, 701, 'ORD-1', 'ST-9', 100, 5, 'USD', 'HAMBURG', 'SEA')")
        Dim f As New FormLCRequest
        f.Show()
        Click(f, "Add")
        Member(f, "TextBoxBuyer").Text = "NORD MODE" : Member(f, "TextBoxBuyer").Tag = 701
        Member(f, "TextBoxFactory").Text = "FACTORY TWO" : Member(f, "TextBoxFactory").Tag = 502
        Member(f, "TextBoxPayMents").Text = "90 DAYS"
        Member(f, "TextBoxCurrency").Text = "USD"
        Member(f, "DateTimePickerShipmentDate").Value = Today.AddDays(30)
        Dim grid = Member(f, "GridLCRequest")
        With grid
            .Row = 1 : .Col = 1 : .Text = "1"
            .Col = 3 : .Text = "901" : .CellTag = 801
            .Col = 6 : .CellTag = "USD"
            .Col = 8 : .Text = "WOVEN SHIRTS" : .Col = 9 : .Text = "HAMBURG" : .Col = 10 : .Text = "SEA"
            ' Column 11 is the factory FOB (6) and column 13 the buyer FOB (5), both in USD. 6 is
            ' above 5, so the save is refused.
            .Col = 11 : .Text = "6" : .CellTag = "6" : .Col = 12 : .Text = "USD"
            .Col = 13 : .Text = "5" : .CellTag = "USD" : .Col = 14 : .Text = "USD" : .Col = 15 : .Text = "100"
        End With
        Using d As New Dialogs("OK")
            Click(f, "Save")
            Assert.Contains("Factory FOB should not be more than Buyer FOB", String.Join("|", d.Seen))
        End Using
        ' A factory FOB of 4 is below the buyer's 5, and the request saves.
        grid.Row = 1 : grid.Col = 11 : grid.Text = "4" : grid.CellTag = "4"
        Using d As New Dialogs("OK", "No", "No")
            Click(f, "Save")
            Assert.Contains("Record Added", String.Join("|", d.Seen))
        End Using
        f.Close()
        ' The highest LCRequestID is the request just added.
        Dim id = Run("select max(LCRequestID) from tblLCRequestHdr").Rows(0)(0)
        Dim line = Run("select OrderId, FOB, FactoryFOB, OrderQty, Dest from tblLCRequestDtl where LCRequestID = " & id).Rows(0)
        ' The line keeps order 801, buyer FOB 5, factory FOB 4, quantity 100 and destination
        ' HAMBURG.
        Assert.Equal("801|5|4|100|HAMBURG", String.Join("|", line.ItemArray))
        ' An order on a request is no longer offered to another (the order lookup asks LCRequestStatus 'N').
        Assert.Equal("Y", CStr(Run("select LCRequestStatus from tblOrderDtl where OrderId = 801").Rows(0)(0)))
        f = New FormLCRequest
        f.Show()
        ' EditRetrive loads the request by its id, filling the names and the grid's line.
        Invoke(f, "EditRetrive", CInt(id))
        Assert.Equal("NORD MODE|FACTORY TWO", Member(f, "TextBoxBuyer").Text & "|" & Member(f, "TextBoxFactory").Text)
        Assert.Equal("901|ST-9|ORD-1|WOVEN SHIRTS|HAMBURG|SEA|4|5", Cells(Member(f, "GridLCRequest"), 1, 3, 4, 5, 8, 9, 10, 11, 13))
        f.Close()
    End Sub
    ' Supplier PI: the buyer's orders listed, one ticked and inserted with its product and rate,
    ' Save keeps the PI and its line, which the screen finds again by its number (F2) with its buyer.
    <Fact>
    Public Sub SupplierPISavesAPIForAnOrderOfTheBuyer()
        Run("insert or ignore into tblBuyerMst (BuyerId, Buyer) values (702, 'SUD MODE')")
        Run("insert or ignore into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, Style, ArtNo, Qty, Rate, Curr, OrderDt) values (802, 902, 1, 702, 'ORD-2', 'ST-8', 'A-1', 100, 5, 'USD', date('now'))")
        Run("insert or ignore into tblWoHdr (WoNo, OrderId, Ipono, UnitId) values (1, 802, 902, 1)")
        Dim f As New FormSupplierPI
        f.Show()
        Click(f, "Add")
        Member(f, "TextBoxBuyer").Text = "SUD MODE" : Member(f, "TextBoxBuyer").Tag = 702
        ' RetriveFactoryOrder lists the buyer's orders: column 2 is the IPO, 6 the order number
        ' and 7 the quantity.
        Invoke(f, "RetriveFactoryOrder")
        Dim orders = Member(f, "SpreadOrderDetail")
        Assert.Equal("902|ORD-2|100.00", Cells(orders, 1, 2, 6, 7))
        orders.Row = 1 : orders.Col = 1 : orders.Text = "1"
        Member(f, "TextBoxProduct").Text = "PACKING TAPE" : Member(f, "TextBoxProduct").Tag = 601
        ' A rate of 3 per piece times a conversion of 1 gives a total rate of 3.
        Member(f, "TextBoxRatePerPcs").Text = "3" : Member(f, "TextBoxConvertRate").Text = "1" : Member(f, "TextBoxTotalRate").Text = "3"
        ' InsertRecords carries the ticked order into the detail with the product and rate. 100 ×
        ' 3 = 300 matches the bill amount.
        Invoke(f, "InsertRecords")
        Member(f, "TextBoxSupplier").Text = "SUPPLIER ONE" : Member(f, "TextBoxSupplier").Tag = 501
        Member(f, "TextBoxSupplierPINo").Text = "SP-11" : Member(f, "TextBoxBillAmount").Text = "300"
        Using d As New Dialogs("OK")
            Click(f, "Save")
            Assert.Contains("Record Saved", String.Join("|", d.Seen))
        End Using
        f.Close()
        Dim pi = Run("select H.PIID, H.SupplierPINO, D.OrderId, D.POQty, D.RatePerPcs, D.Amount from TblSupplierPIHeader H join TblSupplierPIDetail D on D.PIID = H.PIID where H.SupplierID = 501").Rows(0)
        ' Skip(1) leaves out PIID, which varies from run to run.
        Assert.Equal("SP-11|802|100|3|300", String.Join("|", pi.ItemArray.Skip(1)))
        f = New FormSupplierPI
        f.Show()
        ' The screen finds a PI by PINO, the number the user sees, which is looked up here from
        ' the saved PIID.
        Member(f, "TextBoxPINo").Text = Run("select PINO from TblSupplierPIHeader where PIID = " & pi("PIID")).Rows(0)(0)
        Invoke(f, "RetriveHelp")
        Assert.Equal("SUD MODE", Member(f, "TextBoxBuyer").Text)
        Assert.Equal("PACKING TAPE|902|ORD-2", Cells(Member(f, "SpreadDetail"), 1, 1, 2, 4))
        f.Close()
    End Sub
    ' Supplier PI Adjustment: a ticked order inserted with its product and rate shows its amount
    ' in the totals (the adjust amounts are still blank then).
    <Fact>
    Public Sub SupplierPIAdjustmentInsertsAnOrderIntoTheTotals()
        Dim f As New FormSupplierPIAdjustment
        f.Show()
        Click(f, "Add")
        Member(f, "TextBoxSupplyTo").Tag = 1
        With Member(f, "SpreadOrderDetail")
            ' One order row: ticked, IPO 902, order ORD-2 with OrderId 802 in its CellTag,
            ' quantity 100.00.
            .MaxRows = 1 : .Row = 1 : .Col = 1 : .Text = "1" : .Col = 2 : .Text = "902"
            .Col = 5 : .Text = "ORD-2" : .CellTag = 802 : .Col = 7 : .Text = "100.00"
        End With
        Member(f, "TextBoxProduct").Text = "PACKING TAPE" : Member(f, "TextBoxProduct").Tag = 601
        Member(f, "TextBoxRatePerPcs").Text = "3"
        Invoke(f, "InsertRecords")
        ' 100 × 3 = 300, shown as "300.00" on the line and with four places in the total.
        Assert.Equal("902|ORD-2|300.00", Cells(Member(f, "SpreadDetail"), 1, 2, 4, 9))
        Assert.Equal("300.0000", Member(f, "TextBoxTotalAmount").Text)
        f.Close()
    End Sub
    ' Trim Purchase: an order's trim specification loaded, more than its estimate refused, Save keeps
    ' the order, its line, its two attached files and a new terms template, and the screen reads it
    ' back; a file removed stays removed once saved.
    <Fact>
    Public Sub TrimPurchaseOrdersAnOrdersTrimsWithinTheEstimate()
        Run("insert or ignore into tblUOMMst (UOMId, UOMCode) values (1, 'NOS')")
        Run("insert or ignore into tblBuyerMst (BuyerId, Buyer) values (702, 'SUD MODE')")
        Run("insert or ignore into tblOrderHdr (IPONO, CompanyId, BuyerId, StyleNo) values (903, 1, 702, 'ST-7')")
        Run("insert or ignore into tblTrimSpec (InsertId, Spno, Ipono, OrderId, TrimId, Estimate, Qty_UOMID, Rate, Rate_UOMId, Source) values (51, 51, 903, 803, 601, 50, 1, 2, 1, 'LS')")
        Dim f As New FormTrimPurchase
        f.Show()
        Click(f, "Add")
        Member(f, "TextBoxVendor").Text = "SUPPLIER ONE" : Member(f, "TextBoxVendor").Tag = 501
        Member(f, "TextBoxCompany").Text = "TARGET GARMENTS" : Member(f, "TextBoxCompany").Tag = 1
        Member(f, "TextBoxCurrency").Text = "INR"
        Dim ipos = Member(f, "GridMultipleOrder")
        ' Math.Max makes sure row 1 exists without shrinking a grid that already has rows.
        ipos.MaxRows = Math.Max(ipos.MaxRows, 1) : ipos.Row = 1 : ipos.Col = 1 : ipos.Text = "1" : ipos.Col = 2 : ipos.Text = "903"
        ' Loads the trim specification of the ticked IPO 903: style ST-7, PACKING TAPE, with an
        ' estimate of 50 in column 8.
        Invoke(f, "GetOrderAgainstofIPONO")
        Dim grid = Member(f, "GridTrimDetails")
        Assert.Equal("ST-7|PACKING TAPE|50.000", Cells(grid, 1, 2, 3, 8))
        ' Column 10 is the PO quantity (60) and column 13 the rate (2). 60 is above the estimate
        ' of 50, so the save is refused.
        grid.Row = 1 : grid.Col = 1 : grid.Text = "1" : grid.Col = 10 : grid.Text = "60" : grid.Col = 13 : grid.Text = "2"
        ' Tag 0 is the template id before it is saved; the assertion later finds the saved order
        ' joined to a template named STANDARD.
        Member(f, "TextBoxTemplate").Text = "STANDARD" : Member(f, "TextBoxTemplate").Tag = 0
        With Member(f, "GridTemplate")
            .MaxRows = Math.Max(.MaxRows, 1) : .Row = 1 : .Col = 1 : .Text = "1" : .Col = 2 : .Text = "Payment" : .Col = 3 : .Text = "90 days"
        End With
        Using d As New Dialogs("OK")
            Click(f, "Save")
            Assert.Contains("PoQty Exceed the Estimate Qty", String.Join("|", d.Seen))
        End Using
        ' 40 is within the estimate of 50, and column 15 holds the amount, 40 × 2 = 80.
        grid.Row = 1 : grid.Col = 10 : grid.Text = "40" : grid.Col = 15 : grid.Text = "80"
        Attachments(f, Sub(files)
                           files.Rows.Add(0, 1, "quote.pdf", "/tmp/quote.pdf")
                           files.Rows.Add(0, 2, "spec.txt", "/tmp/spec.txt")
                       End Sub)
        Using d As New Dialogs("OK", "No")
            Click(f, "Save")
            Assert.Contains("Record Saved Successfully", String.Join("|", d.Seen))
        End Using
        f.Close()
        Dim po = Run("select H.Trim_Po_Id, H.Vendor_Id, D.Spno, D.PoQty, D.Rate, M.Terms_TemplateName from tblTrimPurchaseHdr H join tblTrimPurchaseDtl D on D.Trim_Po_Id = H.Trim_Po_Id join tblTermsTemplate M on M.Terms_Template_Id = H.Terms_Template_Id").Rows(0)
        Assert.Equal("501|51|40|2|STANDARD", String.Join("|", po.ItemArray.Skip(1)))
        f = New FormTrimPurchase
        f.Show()
        Member(f, "TextBoxPONo").Text = po("Trim_Po_Id") : Invoke(f, "TrimPOHelp")
        Assert.Equal("ST-7|PACKING TAPE|40|2.000", Cells(Member(f, "GridTrimDetails"), 1, 2, 3, 10, 13))
        Assert.Equal("STANDARD", Member(f, "TextBoxTemplate").Text)
        Click(f, "Edit")
        ' Edit reopens the attachments, which list both saved files. The first is removed before
        ' OK.
        Assert.Equal("quote.pdf,spec.txt", Attachments(f, Sub(files) files.Rows.RemoveAt(0)))
        Using d As New Dialogs("OK", "No")
            Click(f, "Save")
        End Using
        Dim attached = "select D.DocName from tbldocattachDtl D join tblTrimPurchaseHdr H on H.DocAttachId = D.DocAttachId where H.Trim_Po_Id = " & po("Trim_Po_Id")
        ' After saving, only spec.txt remains attached to the order.
        Assert.Equal("spec.txt", Run(attached).Rows(0)(0))
        Member(f, "TextBoxPONo").Text = po("Trim_Po_Id") : Invoke(f, "TrimPOHelp")
        Invoke(f, "Print")
        Dim viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer)().Last()
        Dim report = CType(Member(viewer, "ReportViewer1"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport
        ' The report's line data is the data source whose name ends in "_Details".
        Dim lines = CType(report.DataSources.First(Function(s) s.Name.EndsWith("_Details")).Value, DataTable)
        Assert.Equal("PACKING TAPE|40", lines.Rows(0)("ItemDesc") & "|" & lines.Rows(0)("PoQty"))
        viewer.Close()
        ' The specification counts what its orders order (Estimate-Ordered is what the filters offer);
        ' Delete gives it back.
        Assert.Equal(40.0, CDbl(Run("select Ordered from tblTrimSpec where Spno = 51").Rows(0)(0)))
        Using d As New Dialogs("Yes", "OK")
            Click(f, "Delete")
        End Using
        Assert.Equal(0.0, CDbl(Run("select Ordered from tblTrimSpec where Spno = 51").Rows(0)(0)))
        Assert.Equal(0, Run(attached).Rows.Count)
        f.Close()
    End Sub

    ' Attachments (FormFileAttachment, modal): the files it lists, then OK with the list as edit
    ' leaves it (a file picked is a row added). Another dialog is closed.
    Private Shared Function Attachments(ByVal f As Form, ByVal edit As Action(Of DataTable)) As String
        ' The same timer pattern as the lookup test, at 50 ms. The function returns the file names
        ' the form listed before edit ran, or "" when the attachment form was never the dialog
        ' found.
        Dim listed = "", ticker As New Timer With {.Interval = 50}
        AddHandler ticker.Tick, Sub()
                                    Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                    If d Is Nothing Then Return
                                    ticker.Stop()
                                    ' Whichever modal dialog is found first ends the timer; one
                                    ' that is not the attachment form is only closed.
                                    If Not TypeOf d Is FormFileAttachment Then d.Close() : Return
                                    ' The grid's DataSource is the DataTable itself, so edit's row
                                    ' changes are what OK keeps.
                                    Dim files = CType(CType(Member(d, "GridFiles"), DataGridView).DataSource, DataTable)
                                    listed = String.Join(",", files.Rows.Cast(Of DataRow).Select(Function(r) r("DocName")))
                                    edit(files)
                                    CType(Member(d, "ButtonOK"), Button).PerformClick()
                                End Sub
        ticker.Start()
        ' The label's click shows the form modally and returns once OK has closed it.
        Invoke(f, "LabelAttachment_Click", f, EventArgs.Empty)
        ticker.Dispose()
        Return listed
    End Function
    ' Trim Purchase Status: Filter lists the company's trim purchase orders (View_TrimPurchaseStatus).
    <Fact>
    Public Sub TrimPurchaseStatusListsTheTrimPurchaseOrders()
        Run("insert or ignore into tblTrimPurchaseHdr (Trim_Po_Id, Trim_Pono, Trim_PoDate, Vendor_Id, Company_Id, Source) values (71, '71', date('now'), 501, 1, 'Local')")
        Run("insert or ignore into tblTrimPurchaseDtl (Trim_Po_Id, Trim_PoDetail_Id, Spno, TrimId, PoQty) values (71, 71, 0, 601, 30)")
        Dim f As New FormTrimPurchaseStatus With {.Tag = "TRIM"}
        f.Show()
        Invoke(f, "ButtonFilter_Click", Nothing, EventArgs.Empty)
        Dim grid = Member(f, "GridHeader")
        ' Every row from 1 to MaxRows is read as "number|vendor". Contains is used because orders
        ' from other tests are listed too.
        Dim rows = Enumerable.Range(1, CInt(grid.MaxRows)).Select(Function(r) Cells(grid, r, 2, 4))
        Assert.Contains("71|SUPPLIER ONE", rows)
        f.Close()
    End Sub
    ' Supplier PI Payment: a payment against a PI is kept and the PI shows it as paid.
    <Fact>
    Public Sub SupplierPIPaymentPaysPartOfAPI()
        Run("insert or ignore into TblSupplierPIHeader (PIID, PINO, SupplierID, CompanyID, TotalAmount) values (41, 41, 501, 1, 300)")
        Dim f As New FormSupplierPIPayment
        f.Show()
        Click(f, "Add")
        Member(f, "TextBoxSupplier").Text = "SUPPLIER ONE" : Member(f, "TextBoxSupplier").Tag = 501
        ' 120 is paid now, leaving 300 − 120 = 180.
        Member(f, "TextBoxPayMode").Text = "CHEQUE" : Member(f, "TextBoxTotalAmount").Text = "120" : Member(f, "TextBoxBalance").Text = "180"
        With Member(f, "SpreadDetail")
            .MaxRows = 1 : .Row = 1
            ' Columns 5 to 8 of the PI's row: total 300, paid before 0, paid now 120 and balance
            ' 180. Column 9 holds the date in the day/month/year form the screens use.
            .Col = 1 : .Text = "1" : .Col = 2 : .Text = "41" : .CellTag = 41 : .Col = 5 : .Text = "300" : .Col = 6 : .Text = "0"
            .Col = 7 : .Text = "120" : .Col = 8 : .Text = "180" : .Col = 9 : .Text = Today.ToString("dd/MM/yyyy")
        End With
        Using d As New Dialogs("OK")
            Click(f, "Save")
            Assert.Contains("Record Saved", String.Join("|", d.Seen))
        End Using
        f.Close()
        ' The PI's PaidAmount becomes the 120 paid, which equals the payment line's PayNow.
        Assert.Equal("120|120", String.Join("|", Run("select H.PaidAmount, D.PayNow from TblSupplierPIHeader H join TblSupplierPIPaymentDetail D on D.PIID = H.PIID where H.PIID = 41").Rows(0).ItemArray))
    End Sub
    ' LC Order Status (FormLCStatus, written for the menu item): a buyer's LC requests of the days
    ' asked with their orders and whether the LC is opened.
    <Fact>
    Public Sub LCOrderStatusListsABuyersRequestsWithTheirOrders()
        Run("insert or ignore into tblBuyerMst (BuyerId, Buyer) values (703, 'WEST MODE')")
        Run("insert or ignore into tblGenMst (AccId, AccName, AccType) values (503, 'FACTORY THREE', 'U')")
        Run("insert or ignore into tblOrderDtl (OrderId, IPONO, BuyerId, OrderNo) values (804, 904, 703, 'ORD-4')")
        ' LCEntryStatus 'Y' marks a request whose LC is entered, which the list shows as "LC
        ' Opened".
        Run("insert or ignore into tblLCRequestHdr (LCRequestID, LCRequestDate, CompanyId, FactoryId, BuyerId, Currency, LCValue, LCEntryStatus) values (61, date('now'), 1, 503, 703, 'USD', 500, 'Y')")
        Run("insert or ignore into tblLCRequestDtl (LCRequestID, LCRequestDetailID, OrderId, OrderQty, Amount, Slno) values (61, 61, 804, 100, 500, 1)")
        Dim f As New FormLCStatus
        f.Show()
        Member(f, "TextBoxBuyer").Tag = 703
        ' With the date filter on, the range from yesterday to tomorrow takes in the request dated
        ' today.
        Member(f, "CheckBoxDate").Checked = True
        Member(f, "DateTimePickerFrom").Value = Today.AddDays(-1) : Member(f, "DateTimePickerTo").Value = Today.AddDays(1)
        ' LoadGrid runs inside an empty Dialogs scope, with no replies listed.
        Using d As New Dialogs()
            f.LoadGrid()
        End Using
        ' The status grid is bound to a DataTable, whose first row is the seeded request joined
        ' with its buyer, factory and order.
        Dim row = CType(Member(f, "GridLCStatus").DataSource, DataTable).Rows(0)
        Assert.Equal("61|WEST MODE|FACTORY THREE|ORD-4|LC Opened", String.Join("|", row("LCRequestNo"), row("Buyer"), row("Factory"), row("OrderNo"), row("LCStatus")))
        f.Close()
    End Sub
End Class
