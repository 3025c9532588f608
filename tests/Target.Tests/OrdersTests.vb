Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The merchandising and order screens (issue 11) against the server stand-in.
<Collection("WovenService")>
Public Class OrdersTests
    Implements IClassFixture(Of WovenServiceFixture)
    Private ReadOnly Server As WovenServiceFixture

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
        ' The program reads and writes dates as day/month/year, its users' regional setting.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
    End Sub

    Private Shared Function Table(ByVal name As String, ByVal ParamArray columnsAndValues() As Object) As DataTable
        Dim t As New DataTable(name)
        Dim r = t.NewRow
        For i = 0 To columnsAndValues.Length - 1 Step 2
            t.Columns.Add(CStr(columnsAndValues(i)))
        Next
        r = t.NewRow
        For i = 0 To columnsAndValues.Length - 1 Step 2
            r(CStr(columnsAndValues(i))) = columnsAndValues(i + 1)
        Next
        t.Rows.Add(r)
        Return t
    End Function

    Private Shared Function Doc(ByVal ds As DataSet) As Xml.XmlDocument
        Dim x As New Xml.XmlDocument
        x.LoadXml(ds.GetXml)
        Return x
    End Function

    ' A screen's own private method or handler, called as its button or key would.
    Private Shared Function Run(ByVal f As Form, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return f.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(f, args)
    End Function

    ' A control or field of a screen (the designer's Friend members) by its name.
    Private Shared Function Member(ByVal o As Object, ByVal name As String) As Object
        Const Any = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
        Dim p = o.GetType().GetProperty(name, Any)
        Return If(p IsNot Nothing, p.GetValue(o), o.GetType().GetField(name, Any).GetValue(o))
    End Function

    ' The toolbar button of the given tag pressed.
    Private Shared Sub Click(ByVal form As Form, ByVal tag As String)
        Dim bar = CType(Member(form, "tbrGeneral"), ToolBar)
        Dim button = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = tag)
        Run(form, "tbrGeneral_ButtonClick", bar, New ToolBarButtonClickEventArgs(button))
    End Sub

    ' An IPO of one order line (as frmBuyerOrder saves it) of the given quantity; its OrderId.
    Private Function NewOrder(ByVal orderNo As String, ByVal qty As Integer) As Long
        Server.Service().ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer) select 1, 'ACME' where not exists (select 1 from tblBuyerMst where BuyerId = 1)")
        Dim ds As New DataSet
        ds.Tables.Add(Table("tblBuyerHdr", "CompanyId", 1, "BuyerId", 1, "IPONO", 0, "IPODt", "20261201", "PckDt", "20261220", "UserId", 1, "TotalQty", qty, "OrderType", "B", "StyleNo", "ST-" & orderNo, "OpType", "New"))
        ds.Tables.Add(Table("tblBuyerDtl", "OrderId", 0, "CompanyId", 1, "BuyerId", 1, "ORderNo", orderNo, "Qty", qty, "Rate", 2.5, "OrderDt", "20261201", "ShipDt", "20270115", "FacDelDt", "19000101", "OrderSLNo", 1))
        Dim ipo = Server.Service().tBuyerOrderSaveV2(Doc(ds), Doc(New DataSet))
        Return CLng(Tables(Server.Service().ExecuteQuery("select OrderId from tblOrderDtl where IpoNo = " & Val(ipo))).Tables(0).Rows(0)(0))
    End Function

    Private Shared Function Tables(ByVal node As Xml.XmlNode) As DataSet
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(node))
        Return ds
    End Function

    ' Assortment Details: an order line's sizes and colour quantities saved from the grid, then
    ' shown again when the line is opened.
    <Fact>
    Public Sub AnAssortmentSavedShowsAgainInTheGrid()
        Server.Service().ExecuteQuery("insert into tblColorMst (ColorId, ColorCode, ColorDesc) values (71, 'RD', 'RED')")
        Dim orderId = NewOrder("ASR-1", 100)
        Dim ipo = Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0)
        Using f As New Target.frmAssortment, boxes As New Dialogs()
            f.Show()
            f.LoadOrders(CInt(ipo))
            Assert.Equal("ASR-1", Member(f, "txtOrderNo").Text)
            With Member(f, "grdAssort")
                .MaxCols = 7
                .Row = 0 : .Col = 6 : .Text = "S" : .CellTag = "11"
                .Col = 7 : .Text = "M" : .CellTag = "12"
                .MaxRows = 1
                .Row = 1 : .Col = 1 : .Text = "RD-RED" : .CellTag = "71"
                .Col = 2 : .Text = "S"
                .Col = 6 : .Text = "60"
                .Col = 7 : .Text = "40"
            End With
            Click(f, "Save")
            Assert.Contains(boxes.Seen, Function(m) m.Contains("Record Saved"))
        End Using
        Dim rows = Tables(Server.Service().AssortRet(orderId, "Record")).Tables(0)
        Assert.Equal("S 60|M 40", rows.Rows(0)("ASize") & " " & rows.Rows(0)("DtlOrderQty") & "|" & rows.Rows(1)("ASize") & " " & rows.Rows(1)("DtlOrderQty"))
        Using f As New Target.frmAssortment, boxes As New Dialogs()
            f.Show()
            Run(f, "ReterivalIPo", orderId)
            Dim grid = Member(f, "grdAssort")
            grid.Row = 1 : grid.Col = 7
            Assert.Equal("40", grid.Text)
        End Using
    End Sub

    ' Fabric Specification: an IPO's fabric lines saved from the grid; the IPO's spec read back
    ' into the grid as the screen's edit does (bFabSpecRet through LoadGrid), the order line and
    ' its IPO marked as specified.
    <Fact>
    Public Sub AFabricSpecificationSavedIsReadBackIntoTheGrid()
        Server.Service().ExecuteQuery("insert into tblTypeMst (TypeId, ItemType, Type) values (81, 'POPLIN', 'F')")
        Server.Service().ExecuteQuery("insert into tblContentMst (ContentId, Content) values (81, 'COTTON')")
        Server.Service().ExecuteQuery("insert into tblFabricMst (FabId, ItemCode, TypeId, ContentId) values (81, 'POPLIN-40', 81, 81)")
        Dim orderId = NewOrder("FS-1", 200)
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Using f As New Target.FrmFabricSpec1, boxes As New Dialogs()
            f.Show()
            Click(f, "Add")
            Member(f, "txtIpono").Text = ipo
            With Member(f, "grdFabricDetails")
                .MaxRows = 1
                .Row = 1 : .Col = 1 : .Text = "1"
                .Col = 2 : .Text = "POPLIN-40" : .CellTag = "81"
                .Col = 8 : .Text = "FS-1" : .CellTag = orderId
                .Col = 12 : .Text = "200"
                .Col = 13 : .Text = "1.25"
                .Col = 15 : .Text = "250"
                .Col = 24 : .Text = "LINING"
            End With
            Click(f, "Save")
            Assert.Contains(boxes.Seen, Function(m) m.Contains("Records Saved"))
        End Using
        Using f As New Target.FrmFabricSpec1
            f.Show()
            Dim x As New Xml.XmlDocument
            x.LoadXml(Server.Service().bFabSpecRet(ipo).OuterXml)
            Dim grid = Member(f, "grdFabricDetails")
            Assert.True(Target.modCommon.LoadGrid(Target.modCommon.cnvtToDs(x), grid, ""))
            grid.Row = 1 : grid.Col = 2
            Assert.Equal("POPLIN/COTTON|81", grid.Text & "|" & grid.CellTag)
            grid.Col = 13
            Assert.Equal(1.25, Val(grid.Text))
            grid.Col = 24
            Assert.Equal("LINING", grid.Text)
        End Using
        Assert.Equal("Y|Y", String.Join("|", Tables(Server.Service().ExecuteQuery("select FabSpec from tblOrderDtl where OrderId = " & orderId & " union all select S_FabSpec from tblOrderHdr where IPONO = " & ipo)).Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0))))
    End Sub

    ' Fabric Specification loading from a sample: the sample's fabric line counts in metres, its
    ' fabric master in kilos; the pick brings the line's own unit with its id.
    <Fact>
    Public Sub AFabricPickedFromASampleKeepsTheSampleLinesUnit()
        For Each q In {"insert into tblTypeMst (TypeId, ItemType, Type) values (187, 'TWILL', 'F')",
                       "insert into tblContentMst (ContentId, Content) values (187, 'LINEN')",
                       "insert into tblUOMMst (UOMId, UOMCode) values (187, 'KGS'), (188, 'MTR')",
                       "insert into tblFabricMst (FabId, ItemCode, TypeId, ContentId, UOMId, RateUOMId) values (187, 'TWILL-20', 187, 187, 187, 187)",
                       "insert into tblSampleFabricDtl (SampNo, FabID, Position, Cons, UOMId, Allow, Source) values (187, 187, 'BODY', 1.5, 188, 0, 'IMPORT')"}
            Server.Service().ExecuteQuery(q)
        Next
        Using f As New Target.FrmFabricSpec1, boxes As New Dialogs()
            f.Show()
            Member(f, "RdoSample").Checked = True
            Member(f, "txtSampleNo").Tag = 187
            Run(f, "FabricHelp", "")
            Assert.Equal("TWILL-20|MTR|188", Member(f, "TxtItCode").Text & "|" & Member(f, "txtUOMQTY").Text & "|" & Member(f, "txtUOMQTY").Tag)
        End Using
    End Sub

    ' Trim Specification: an IPO's trim lines saved from the grid and read back into it
    ' (bTrimSpecRet through LoadGrid); Delete takes the IPO's spec off.
    <Fact>
    Public Sub ATrimSpecificationSavedIsReadBackAndDeleted()
        Dim orderId = NewOrder("TS-1", 300)
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Using f As New Target.FrmTrimSpecification, boxes As New Dialogs()
            f.Show()
            Click(f, "Add")
            Member(f, "TxtBuyer").Tag = 1
            Member(f, "txtIpono").Text = ipo : Member(f, "txtIpono").Tag = orderId
            With Member(f, "grdTrimDetails")
                .MaxRows = 1
                .Row = 1 : .Col = 2 : .Text = "BUTTON 4 HOLE" : .CellTag = "91"
                .Col = 8 : .Text = "TS-1" : .CellTag = orderId
                .Col = 12 : .Text = "300"
                .Col = 13 : .Text = "6"
                .Col = 16 : .Text = "1800"
                .Col = 25 : .Text = "FRONT PLACKET"
            End With
            Click(f, "Save")
            Assert.Contains(boxes.Seen, Function(m) m.Contains("Records Saved"))
        End Using
        Using f As New Target.FrmTrimSpecification
            f.Show()
            Dim x As New Xml.XmlDocument
            x.LoadXml(Server.Service().bTrimSpecRet(ipo).OuterXml)
            Dim grid = Member(f, "grdTrimDetails")
            Assert.True(Target.modCommon.LoadGrid(Target.modCommon.cnvtToDs(x), grid, ""))
            grid.Row = 1 : grid.Col = 2
            Assert.Equal("BUTTON 4 HOLE|91", grid.Text & "|" & grid.CellTag)
            grid.Col = 16
            Assert.Equal(1800, Val(grid.Text))
            grid.Col = 25
            Assert.Equal("FRONT PLACKET", grid.Text)
            Member(f, "txtIpono").Text = ipo
            Using boxes As New Dialogs("Yes")
                Click(f, "Delete")
                Assert.Contains(boxes.Seen, Function(m) m.Contains("Records Deleted"))
            End Using
        End Using
        Assert.Equal("N", Tables(Server.Service().ExecuteQuery("select TrimSpec from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
    End Sub

    ' Fabric Requisition (frmIPOReq by its Tag FABIPO): Print writes the IPO's sizes, its order
    ' lines' colour quantities and its fabric specification, each fabric in its colour, into the
    ' report it shows.
    <Fact>
    Public Sub TheFabricRequisitionPrintsTheIposAssortmentAndFabrics()
        Server.Service().ExecuteQuery("insert into tblFabricMst (FabId, ItemCode) values (82, 'TWILL-20')")
        Server.Service().ExecuteQuery("insert into tblColorMst (ColorId, ColorCode, ColorDesc) values (75, 'IN', 'INDIGO')")
        Dim orderId = NewOrder("FR-1", 90)
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Dim assort As New DataSet
        assort.Tables.Add(Table("tblAssortHdr", "Orderid", orderId, "Color", "NAVY", "ColorSlNo", 1, "Qty", 90, "OrderQty", 90, "AssortType", "S", "ColorId", 72))
        assort.Tables.Add(Table("tblAssortDtl", "Orderid", orderId, "Color", "NAVY", "ColorSlNo", 1, "Qty", 90, "OrderQty", 90, "ASize", "XL", "SizeSlNo", 1, "ColorId", 72, "SizeId", 13))
        Assert.Equal("", Server.Service().rAssortmentInsert(Doc(assort)))
        Dim spec As New DataSet
        spec.Tables.Add(Table("tblFabSpec", "OrderId", orderId, "SpNo", 0, "InsertId", 0, "FabId", 82, "Fabric_ColorId", 75, "Cons", 1.4, "Estimate", 126, "Source", "Local"))
        Assert.Equal("", Server.Service().FabricSpecSave(Doc(spec)))
        Using f As New Target.frmIPOReq With {.Tag = "FABIPO"}, boxes As New Dialogs()
            f.Show()
            Member(f, "txtIpoNo").Text = ipo
            Member(f, "ChkBreakdown").Checked = True
            Run(f, "CmdPrint_Click", f, EventArgs.Empty)
            Dim html = IO.File.ReadAllText(Application.CommonAppDataPath & "\Report.html")
            Assert.Contains("XL", html)
            Assert.Contains("NAVY", html)
            Assert.Contains("TWILL-20", html)
            Assert.Contains("INDIGO", html)
        End Using
        ' The report window the print opened.
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            window.Close()
        Next
    End Sub

    ' A new Factory Order Sheet (frmWorkOrder) laid out for an IPO of one line, assorted in one
    ' colour and size.
    Private Function NewSheet(ByVal orderNo As String, ByVal qty As Integer) As Form
        Dim orderId = NewOrder(orderNo, qty)
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Dim assort As New DataSet
        assort.Tables.Add(Table("tblAssortHdr", "Orderid", orderId, "Color", "TAN", "ColorSlNo", 1, "Qty", qty, "OrderQty", qty, "AssortType", "S", "ColorId", 78))
        assort.Tables.Add(Table("tblAssortDtl", "Orderid", orderId, "Color", "TAN", "ColorSlNo", 1, "Qty", qty, "OrderQty", qty, "ASize", "S", "SizeSlNo", 1, "ColorId", 78, "SizeId", 19))
        Assert.Equal("", Server.Service().rAssortmentInsert(Doc(assort)))
        Dim f As New Target.frmWorkOrder With {.Tag = "Normal"}
        f.Show()
        Click(f, "Add")
        Member(f, "txtIpoNo").Text = ipo : Member(f, "txtOrderNo").Tag = orderId
        Member(f, "txtFactoryUnit").Tag = 51 : Member(f, "txtWoDate").Text = Today.ToShortDateString()
        Run(f, "RetrieveForNew", CLng(ipo))
        Return f
    End Function

    ' Factory Order Sheet (frmWorkOrder): a new sheet lists what the IPO's assortment holds; the
    ' quantities entered are saved as a work order and shown again when it is opened, its grid's
    ' dates day/month/year.
    <Fact>
    Public Sub AFactoryOrderSheetSavedShowsAgainInTheGrid()
        Server.Service().ExecuteQuery("insert into tblGenMst (AccId, AccName, AccType) values (51, 'UNIT ONE', 'U')")
        Dim orderId = NewOrder("WO-1", 50)
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Dim assort As New DataSet
        assort.Tables.Add(Table("tblAssortHdr", "Orderid", orderId, "Color", "GREY", "ColorSlNo", 1, "Qty", 50, "OrderQty", 50, "AssortType", "S", "ColorId", 73))
        assort.Tables.Add(Table("tblAssortDtl", "Orderid", orderId, "Color", "GREY", "ColorSlNo", 1, "Qty", 50, "OrderQty", 50, "ASize", "L", "SizeSlNo", 1, "ColorId", 73, "SizeId", 14))
        Assert.Equal("", Server.Service().rAssortmentInsert(Doc(assort)))
        ' The order's costing has an approved factory costing: a first sheet offers its price.
        Server.Service().ExecuteQuery("insert into tblPreCostHdr (CostNo, CostSno) values (91, 91)")
        Server.Service().ExecuteQuery("insert into tblFactoryCostHdr (CostNo, Ref_CostNo, Approved, FinFactoryPrice) values (91, 91, 'Y', 1.75)")
        Server.Service().ExecuteQuery("update tblOrderHdr set F_CostNo = 91 where IPONO = " & ipo)
        Using f As New Target.frmWorkOrder With {.Tag = "Normal"}, boxes As New Dialogs("Yes", "OK", "No")
            f.Show()
            Click(f, "Add")
            Member(f, "txtIpoNo").Text = ipo : Member(f, "txtOrderNo").Tag = orderId
            Member(f, "txtFactoryUnit").Tag = 51 : Member(f, "txtWoDate").Text = Today.ToShortDateString()
            Member(f, "txtCostPerPcs").Text = "1.80"
            Run(f, "RetrieveForNew", CLng(ipo))
            With Member(f, "grdDetails")
                .Row = 2 : .Col = Member(f, "COLRATE")
                Assert.Equal("1.75", .Text)
                .Col = Member(f, "COLBuyerShipDate")
                Assert.Equal("15/01/2027", .Text)
                .Row = 1 : .Col = 3
                Assert.Equal("50", .Text)
                .Row = 2 : .Col = 3 : .Text = "30"
                .Col = Member(f, "COLRATE") : .Text = "2"
                .Col = Member(f, "COLBuyerPrice") : .Text = "2.5"
                .Col = Member(f, "COLFactoryDelDate") : .Text = Today.AddDays(30).ToShortDateString()
            End With
            Click(f, "Save")
            Assert.True(boxes.Seen.Any(Function(m) m.Contains("Record Saved")), String.Join(" / ", boxes.Seen))
        End Using
        Dim woNo = CLng(Tables(Server.Service().ExecuteQuery("select WoNo from tblWoHdr where Ipono = " & ipo)).Tables(0).Rows(0)(0))
        Assert.Equal("30", Tables(Server.Service().ExecuteQuery("select WdQty from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        ' The sheet's confirmed cost a piece, as the sheet's lookup reads it back.
        Assert.Equal(1.8, CDbl(Tables(Server.Service().ExecuteQuery("select ConfirmCost from tblWoHdr where WoNo = " & woNo)).Tables(0).Rows(0)(0)))
        Assert.Equal(Today.AddDays(30).ToString("yyyy-MM-dd"), Tables(Server.Service().ExecuteQuery("select max(Factory_Delivery_Date) from tblWoDtl where WoNo = " & woNo)).Tables(0).Rows(0)(0))
        Using f As New Target.frmWorkOrder With {.Tag = "Normal"}, boxes As New Dialogs()
            f.Show()
            Run(f, "Retrieve", woNo, CLng(ipo))
            With Member(f, "grdDetails")
                .Row = 2 : .Col = 3
                Assert.Equal("30", .Text)
                .Col = Member(f, "COLFactoryDelDate") : Dim dates = .Text
                .Col = Member(f, "COLBuyerShipDate")
                Assert.Equal(Today.AddDays(30).ToString("dd/MM/yyyy") & " 15/01/2027", dates & " " & .Text)
                .Col = 3
                Dim rows = ""
                For r = 1 To 4
                    .Row = r : rows &= .Text & "|"
                Next
                Assert.Equal("50|30|0|20|", rows)
            End With
        End Using
    End Sub

    ' The Factory Order Sheet hides each colour's Allow row (height 0): what that row holds draws
    ' nothing, so no strip of it shows under the Entered row.
    <Fact>
    Public Sub TheFactoryOrderSheetsHiddenAllowRowDrawsNothing()
        Using boxes As New Dialogs(), f = NewSheet("WO-3", 20)
            Dim grid As Control = Member(f, "grdDetails")
            Dim drawn = Function()
                            Using b As New Drawing.Bitmap(grid.Width, grid.Height), s As New IO.MemoryStream
                                grid.DrawToBitmap(b, New Drawing.Rectangle(0, 0, grid.Width, grid.Height))
                                b.Save(s, Drawing.Imaging.ImageFormat.Bmp)
                                Return Convert.ToBase64String(s.ToArray)
                            End Using
                        End Function
            Dim shown = drawn()
            With CObj(grid)
                .Row = 3
                For c = 0 To .MaxCols
                    .Col = c : .Text = ""
                Next
            End With
            Assert.True(shown = drawn(), "the hidden Allow row's text shows in the drawn grid")
        End Using
    End Sub

    ' Factory Order Sheet: an entry over its size's total is refused and put back to 0 (Enter),
    ' and the balance row under it shows the whole total again.
    <Fact>
    Public Sub TheFactoryOrderSheetsBalanceComesBackWhenAnEntryOverTheTotalIsRefused()
        Using boxes As New Dialogs(), f = NewSheet("WO-5", 20)
            Dim grid = Member(f, "grdDetails")
            grid.SetActiveCell(3, 2)
            grid.Row = 2 : grid.Col = 3 : grid.Text = "25"
            Run(f, "grdDetails_Change", grid, New AxFPSpread._DSpreadEvents_ChangeEvent(3, 2))
            Run(f, "grdDetails_KeyDownEvent", grid, New AxFPSpread._DSpreadEvents_KeyDownEvent(Keys.Enter, 0))
            Assert.Contains(boxes.Seen, Function(m) m.Contains("Less than the Total Qty"))
            grid.Row = 4
            Assert.Equal("20", grid.Text)
        End Using
    End Sub

    ' A Factory Order Sheet made from the IPO list (Style unticked, no order picked) of an IPO of two
    ' lines in one colour: Logistics > Production Entry lays it out with its order and both lines'
    ' quantities of the colour.
    <Fact>
    Public Sub AnIpoListFactoryOrderSheetLaysOutInProductionEntry()
        Dim orderId = NewOrder("WOP-1", 30)
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Server.Service().ExecuteQuery("update tblOrderDtl set ShipDt = '" & Today.AddDays(60).ToString("yyyy-MM-dd") & "' where OrderId = " & orderId)
        Server.Service().ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, Qty, Rate, OrderDt, ShipDt, FacDelDt, OrderSLNo, Style) select OrderId + 1, IPONO, CompanyId, BuyerId, 'WOP-2', 20, Rate, OrderDt, ShipDt, FacDelDt, 2, Style from tblOrderDtl where OrderId = " & orderId)
        For Each line In {orderId, orderId + 1}
            Dim qty = If(line = orderId, 30, 20)
            Dim assort As New DataSet
            assort.Tables.Add(Table("tblAssortHdr", "Orderid", line, "Color", "TEAL", "ColorSlNo", 1, "Qty", qty, "OrderQty", qty, "AssortType", "S", "ColorId", 75))
            assort.Tables.Add(Table("tblAssortDtl", "Orderid", line, "Color", "TEAL", "ColorSlNo", 1, "Qty", qty, "OrderQty", qty, "ASize", "M", "SizeSlNo", 1, "ColorId", 75, "SizeId", 16))
            Assert.Equal("", Server.Service().rAssortmentInsert(Doc(assort)))
        Next
        Using f As New Target.frmWorkOrder With {.Tag = "Normal"}, boxes As New Dialogs("Yes", "OK", "No")
            f.Show()
            Click(f, "Add")
            Member(f, "txtIpoNo").Text = ipo
            Member(f, "txtFactoryUnit").Tag = 1 : Member(f, "txtWoDate").Text = Today.ToShortDateString()
            Run(f, "RetrieveForNew", CLng(ipo))
            With Member(f, "grdDetails")
                For Each row In {2, 6}
                    .Row = row : .Col = Member(f, "COLRATE") : .Text = "2"
                    .Col = Member(f, "COLBuyerPrice") : .Text = "2.5"
                    .Col = Member(f, "COLFactoryDelDate") : .Text = Today.AddDays(30).ToShortDateString()
                Next
            End With
            Click(f, "Save")
            Assert.True(boxes.Seen.Any(Function(m) m.Contains("Record Saved")), String.Join(" / ", boxes.Seen))
        End Using
        Server.Service().ExecuteQuery("insert into tblProdProcessMst (ProdProcessId, ProdName, Type) values (9601, 'Stitching', 'S')")
        Target.modCommon.gDate = CStr(Today)
        Using f As New Target.formStyleProdEntry, boxes As New Dialogs()
            f.Show()
            Click(f, "Add")
            Member(f, "TxtProcess").Tag = 9601 : Member(f, "TxtStyleh").Text = "ST-WOP-1"
            Member(f, "txtProdUnit").Text = "MAIN UNIT" : Member(f, "txtProdUnit").Tag = 1
            Run(f, "BtnExecute_Click", f, EventArgs.Empty)
            With Member(f, "grdDetails")
                .Row = 1 : .Col = 5
                Assert.Equal("WOP-1|50", Member(f, "txtOrderNo").Text & "|" & .Text)
            End With
        End Using
    End Sub

    ' Request Prn > Order Sheet (FrmOrderSheet, Tag FORMAT2, Format 1): the print hands the report the IPO's lines with their
    ' colours and sizes (a line not yet assorted with none) and its packing instructions, and the company's address.
    <Fact>
    Public Sub TheOrderSheetPrintsTheIposLinesAndInstructions()
        Dim orderId = NewOrder("OS-1", 40)
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Server.Service().ExecuteQuery("insert into tblInstDtl (IPONO, Inst, InsType, SlNo) values (" & ipo & ", 'ONE PER POLYBAG', 'P', 1)")
        Dim assort As New DataSet
        assort.Tables.Add(Table("tblAssortHdr", "Orderid", orderId, "Color", "WHITE", "ColorSlNo", 1, "Qty", 40, "OrderQty", 40, "AssortType", "S", "ColorId", 74))
        assort.Tables.Add(Table("tblAssortDtl", "Orderid", orderId, "Color", "WHITE", "ColorSlNo", 1, "Qty", 40, "OrderQty", 40, "ASize", "XS", "SizeSlNo", 1, "ColorId", 74, "SizeId", 15))
        Assert.Equal("", Server.Service().rAssortmentInsert(Doc(assort)))
        Server.Service().ExecuteQuery("insert into tblOrderDtl (OrderId, IPONO, CompanyId, BuyerId, OrderNo, Qty, OrderSLNo) values (" & orderId + 1000 & ", " & ipo & ", 1, 1, 'OS-2', 20, 2)")
        Using f As New Target.FrmOrderSheet With {.Tag = "FORMAT2"}, boxes As New Dialogs()
            f.Show()
            Member(f, "txtIpono").Text = ipo
            Member(f, "ComboBoxFormat").SelectedIndex = 0
            Run(f, "cmdWindows_Click", f, EventArgs.Empty)
            Assert.True(Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Any(), String.Join(" / ", boxes.Seen))
            Dim viewer = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Last()
            Dim sources = CType(Member(viewer, "ReportViewer1"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport.DataSources
            Dim lines = CType(sources.First(Function(d) d.Name.EndsWith("Format1")).Value, DataTable)
            Assert.Equal("OS-1|WHITE|XS|40", lines.Rows(0)("OrderNo") & "|" & lines.Rows(0)("Color") & "|" & lines.Rows(0)("ASize") & "|" & lines.Rows(0)("Qty"))
            Assert.Equal("OS-2|0", lines.Rows(1)("OrderNo") & "|" & lines.Rows(1)("Qty"))
            Dim packing = CType(sources.First(Function(d) d.Name.EndsWith("PackingIns")).Value, DataTable)
            Assert.Equal("ONE PER POLYBAG", packing.Rows(0)("Instruction"))
            ' The seeded company's city and state, parted by a comma.
            Dim shown = CType(Member(CType(Member(viewer, "ReportViewer1"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport, "Parameters"), List(Of Microsoft.Reporting.WinForms.ReportParameter))
            Assert.Equal("Tiruppur,Tamil Nadu", shown.First(Function(p) p.Name = "FacotryAdd2").Values(0))
            viewer.Close()
        End Using
    End Sub

    ' Request Prn > Order Sheet (FrmOrderSheet, Tag FORMAT2, Format3): "Size Order" lists the IPO's
    ' sizes in their size order, and Up and Dn move the one chosen.
    <Fact>
    Public Sub TheOrderSheetsSizeOrderListsTheIposSizesInOrder()
        Dim orderId = NewOrder("SZ-1", 30)
        Dim assort As New DataSet
        assort.Tables.Add(Table("tblAssortHdr", "Orderid", orderId, "Color", "NAVY", "ColorSlNo", 1, "Qty", 30, "OrderQty", 30, "AssortType", "S", "ColorId", 76))
        assort.Tables.Add(Table("tblAssortDtl", "Orderid", orderId, "Color", "NAVY", "ColorSlNo", 1, "Qty", 10, "OrderQty", 10, "ASize", "L", "SizeSlNo", 3, "ColorId", 76, "SizeId", 19))
        assort.Tables(1).Rows.Add(orderId, "NAVY", 1, 10, 10, "S", 1, 76, 17)
        assort.Tables(1).Rows.Add(orderId, "NAVY", 1, 10, 10, "M", 2, 76, 18)
        Assert.Equal("", Server.Service().rAssortmentInsert(Doc(assort)))
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Using f As New Target.FrmOrderSheet With {.Tag = "FORMAT2"}, boxes As New Dialogs()
            f.Show()
            Member(f, "txtIpono").Text = ipo
            Run(f, "llblOptions_LinkClicked", f, Nothing)
            Dim sizes = CType(Member(f, "lstSizes"), ListView)
            Dim shown = Function() String.Join("|", sizes.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            Assert.Equal("S|M|L", shown() & String.Join(" / ", boxes.Seen))
            sizes.Items(1).Selected = True
            Run(f, "btnUp_Click", f, EventArgs.Empty)
            Assert.Equal("M|S|L", shown())
            Run(f, "btnDown_Click", f, EventArgs.Empty)
            Assert.Equal("S|M|L", shown())
        End Using
    End Sub

    ' Order Sheet Format2 (OrderSheetF2): two orders at rates 2 and 3, RED in both; the colour and
    ' country summaries value each order's pieces at its own rate, so their totals match the grid's.
    <Fact>
    Public Sub TheOrderSheetsSummariesValueEachOrderAtItsOwnRate()
        Dim ds As New DataSet
        For Each t In {"ASize|S", "OrderNo,StyleArt,Color|A,ST,RED|B,ST,RED|B,ST,BLUE", "OrderNo,Color,ASize,StyleArt,WoQty,Rate|A,RED,S,ST,10,2|B,RED,S,ST,5,3|B,BLUE,S,ST,10,3", "X",
                       "OrderNo|A|B", "OrderNo,ShipDate", "X", "X", "Color,ASize,TotQty|RED,S,15|BLUE,S,10", "Color,OrderNo|RED,A|RED,B|BLUE,B", "Color|RED|BLUE",
                       "Country,Color,ASize,TotQty|UK,RED,S,10|DE,RED,S,5|DE,BLUE,S,10", "Country,Color,Dest,DelDt|UK,RED,LONDON,01/02/2027|DE,RED,HAMBURG,01/02/2027|DE,BLUE,HAMBURG,01/02/2027", "Country,Color,OrderNo|UK,RED,A|DE,RED,B|DE,BLUE,B"}
            Dim lines = t.Split("|"c), table = ds.Tables.Add()
            For Each c In lines(0).Split(","c) : table.Columns.Add(c) : Next
            For Each r In lines.Skip(1) : table.Rows.Add(r.Split(","c)) : Next
        Next
        Using f As New Target.FrmOrderSheet With {.Tag = "FORMAT1"}
            Member(f, "ChkCtryWise").Checked = True
            Dim sheet = CStr(Run(f, "OrderSheetF2", ds))
            ' The grid's grand total, the colour summary's and the country summary's: 10 x 2 + 5 x 3 + 10 x 3.
            Assert.Equal(3, sheet.Split({"verdana>65.00</td>"}, StringSplitOptions.None).Length - 1)
        End Using
    End Sub

    ' Order Sheet Format3 (Tag FORMAT2): the first page carries the order's header block, as later pages do.
    <Fact>
    Public Sub TheOrderSheetsFormat3HeaderShowsTheOrder()
        Dim order As New DataSet
        order.Tables.Add(Table("Order", "Company", "MAIN", "Agent", "AGENT", "Buyer", "ACME", "ipo", "7-01/12/2026", "OrderType", "Bulk", "Terms", "FOB/30", "Label", "OWN"))
        Using f As New Target.FrmOrderSheet With {.Tag = "FORMAT2"}
            Assert.Contains("ACME", f.OrderSheetHeader(order, New DataSet, 150, Target.FrmOrderSheet.OrderSheet.Format3))
        End Using
    End Sub

    ' Request Prn > Factory Order Sheet (frmWO, Tag FBOM, Format 1): the print hands the report the
    ' work order's colours and sizes with the factory it goes to and its delivery date, day/month/year.
    <Fact>
    Public Sub TheFactoryOrderSheetPrintsTheWorkOrder()
        Server.Service().ExecuteQuery("insert into tblGenMst (AccId, AccName, AccType) values (52, 'UNIT TWO', 'U')")
        Dim orderId = NewOrder("FO-1", 20)
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Dim wo As New DataSet
        wo.Tables.Add(Table("Table1", "WoNo", 0, "OrderId", orderId, "Ipono", ipo, "WoDt", "20261205", "UnitId", 52))
        wo.Tables.Add(Table("Table2", "OrderId", orderId, "Color", "BLACK", "ColorId", 75, "ColorSlNo", 1, "ASize", "M", "SizeId", 16, "SizeSlNo", 1, "Qty", 20, "WoQty", 20, "Factory_Delivery_Date", "2027-01-28"))
        Dim woNo = Server.Service().WorkOrderSave(Doc(wo))
        Using f As New Target.frmWO With {.Tag = "FBOM"}, boxes As New Dialogs()
            f.Show()
            Member(f, "txtReqNo").Text = woNo : Member(f, "txtIpoNo").Text = ipo
            Member(f, "ComboBoxFormat").SelectedIndex = 0
            Run(f, "CmdPrint_Click", f, EventArgs.Empty)
            Assert.True(Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Any(), String.Join(" / ", boxes.Seen))
            Dim viewer = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Last()
            Dim sheet = CType(CType(Member(viewer, "ReportViewer1"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport.DataSources.First(Function(d) d.Name.EndsWith("FactoryOrderSheet_New")).Value, DataTable)
            Assert.Equal("UNIT TWO|BLACK|M|20|28/01/2027", sheet.Rows(0)("Factory") & "|" & sheet.Rows(0)("Color") & "|" & sheet.Rows(0)("ASize") & "|" & sheet.Rows(0)("Qty") & "|" & sheet.Rows(0)("DelDt"))
            viewer.Close()
        End Using
    End Sub

    ' The factory order sheet's trim details, row by row and grouped: a trim with no style of its own
    ' still has its row, and the table is closed; a section that cannot be built says so.
    <Fact>
    Public Sub TheFactoryOrderSheetsTrimDetailsKeepATrimWithNoStyle()
        Dim wo As New DataSet
        wo.Tables.Add(Table("Trims", "TrimId", 1, "Type", "ZIP", "Content", "METAL", "ItemDesc", "ZIP 7 INCH", "ITStyle", "Z7", "ITGRColor", "BLACK", "ITGRSize", "M", "EstCons", 1, "Cons", 1, "ActCons", 1, "QtyPcs", 20, "TotalQty", 20, "unit", "PCS"))
        wo.Tables("Trims").Rows.Add(2, "LABEL", "", "CARE LABEL", DBNull.Value, "WHITE", "M", 1, 1, 1, 20, 20, "PCS")
        Using f As New Target.frmWO With {.Tag = "WO"}, boxes As New Dialogs()
            For Each builder In {"TrimDetailFormat1", "TrimDetailFormat2"}
                Dim html = CStr(Run(f, builder, wo))
                Assert.Contains("CARE LABEL", html)
                Assert.EndsWith("</Table><P></P>", html)
            Next
            ' A trims table without its unit column cannot be built: each says so.
            wo.Tables("Trims").Columns.Remove("unit")
            Run(f, "TrimDetailFormat1", wo)
            Run(f, "TrimDetailFormat2", wo)
            Assert.Equal(2, boxes.Seen.Count)
        End Using
    End Sub

    ' Request Prn > Factory Order Sheet, Format2 (Excel2.FactoryOrderSheet): the work order's
    ' colours in each size, and the production processes of the costing the IPO was booked from.
    <Fact>
    Public Sub TheFactoryOrderSheetFormat2ListsTheSizesAndTheProcesses()
        Dim service = Server.Service()
        service.ExecuteQuery("insert into tblGenMst (AccId, AccName, ShCode, AccType) values (537, 'UNIT FOS', 'UF', 'U')")
        Dim orderId = NewOrder("FO-2", 60)
        Dim ipo = CInt(Tables(service.ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        service.ExecuteQuery("insert into tblWoHdr (WoNo, OrderId, Ipono, UnitId) values (537, " & orderId & ", " & ipo & ", 537)")
        service.ExecuteQuery("insert into tblAssortHdr (OrderId, Color, ColorId, ColorSlNo, Qty, AssortType) values (" & orderId & ", 'RED', 537, 1, 30, 'S'), (" & orderId & ", 'BLUE', 538, 2, 30, 'S')")
        service.ExecuteQuery("insert into tblAssortDtl (OrderId, Color, ColorId, ColorSlNo, Qty, ASize, SizeSlNo) values (" & orderId & ", 'RED', 537, 1, 5, 'S', 1), (" & orderId & ", 'RED', 537, 1, 10, 'M', 2), (" & orderId & ", 'RED', 537, 1, 15, 'L', 3), " &
                             "(" & orderId & ", 'BLUE', 538, 2, 12, 'S', 1), (" & orderId & ", 'BLUE', 538, 2, 8, 'M', 2), (" & orderId & ", 'BLUE', 538, 2, 10, 'L', 3)")
        service.ExecuteQuery("insert into tblPreCostProcessDtl (CostNo, Process, Slno) values (537, 'WASHING', 1), (537, 'EMBROIDERY', 2)")
        service.ExecuteQuery("update tblOrderHdr set F_CostNo = 537 where IPONO = " & ipo)
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "FactoryOrderSheet" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        SaveSetting("Mail", "Path", "CopyFolder", folder)
        Try
            Using f As New Target.frmWO With {.Tag = "FBOM"}, boxes As New Dialogs()
                f.Show()
                Member(f, "txtReqNo").Text = 537 : Member(f, "txtIpoNo").Text = ipo
                Member(f, "ComboBoxFormat").SelectedIndex = 1
                Run(f, "CmdPrint_Click", f, EventArgs.Empty)
                Assert.True(IO.File.Exists(folder & "\FactoryOrderSheet - 537.Xls"), String.Join(" / ", boxes.Seen))
            End Using
        Finally
            DeleteSetting("Mail", "Path")
        End Try
        Dim sheet = IO.File.ReadAllLines(folder & "\FactoryOrderSheet - 537.Xls")
        Assert.Contains(sheet, Function(line) line.Contains(",-RED,,Solid,5,10,15,30,60,"))
        Assert.Contains(sheet, Function(line) line.Contains(",-BLUE,,Solid,12,8,10,30,"))
        Dim process = Array.FindIndex(sheet, Function(line) line.StartsWith(",Process,"))
        Assert.True(process > 0, String.Join(vbLf, sheet))
        Assert.Equal({",WASHING,", ",EMBROIDERY,"}, sheet.Skip(process + 2).Take(2).Select(Function(line) line.Substring(0, line.IndexOf(","c, 1) + 1)))
    End Sub

    ' Format2 with a ratio pack whose ratios are not given yet (all 0): its row in the ratio
    ' section leaves the pack count empty rather than writing the division by a zero pack size.
    <Fact>
    Public Sub TheFactoryOrderSheetFormat2LeavesThePacksOfARatioWithoutRatiosEmpty()
        Dim service = Server.Service()
        Dim orderId = NewOrder("FO-3", 60)
        Dim ipo = CInt(Tables(service.ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        service.ExecuteQuery("insert into tblWoHdr (WoNo, OrderId, Ipono, UnitId) values (540, " & orderId & ", " & ipo & ", 1)")
        service.ExecuteQuery("insert into tblAssortHdr (OrderId, Color, ColorId, ColorSlNo, Qty, OrderQty, AssortType) values (" & orderId & ", 'GREEN', 540, 1, 60, 60, 'R')")
        service.ExecuteQuery("insert into tblAssortDtl (OrderId, Color, ColorId, ColorSlNo, Qty, ASize, SizeSlNo, Ratio) values (" & orderId & ", 'GREEN', 540, 1, 30, 'S', 1, 0), (" & orderId & ", 'GREEN', 540, 1, 30, 'M', 2, 0)")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "FactoryOrderSheet" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        SaveSetting("Mail", "Path", "CopyFolder", folder)
        Try
            Using f As New Target.frmWO With {.Tag = "FBOM"}, boxes As New Dialogs()
                f.Show()
                Member(f, "txtReqNo").Text = 540 : Member(f, "txtIpoNo").Text = ipo
                Member(f, "ComboBoxFormat").SelectedIndex = 1
                Run(f, "CmdPrint_Click", f, EventArgs.Empty)
                Assert.True(IO.File.Exists(folder & "\FactoryOrderSheet - 540.Xls"), String.Join(" / ", boxes.Seen))
            End Using
        Finally
            DeleteSetting("Mail", "Path")
        End Try
        Dim sheet = IO.File.ReadAllLines(folder & "\FactoryOrderSheet - 540.Xls")
        Dim ratio = Array.FindIndex(sheet, Function(line) line.Contains("RATIO PACKING DETAILS"))
        Assert.True(ratio > 0, String.Join(vbLf, sheet))
        Dim heads = sheet(ratio + 1).Split(","c), row = sheet(ratio + 2).Split(","c)
        Assert.Equal("-GREEN|0|", String.Join("|", {"Color", "Total", "Total Packs"}.Select(Function(h) row(Array.IndexOf(heads, h)))))
    End Sub

    ' M I S > Booked Order Detail (FormBookedOrder, Tag BOR): Show hands the report the booked
    ' order lines of the buyer chosen.
    <Fact>
    Public Sub TheBookedOrderReportShowsTheBuyersOrderLines()
        Dim orderId = NewOrder("BR-1", 70)
        Using f As New Target.FormBookedOrder With {.Tag = "BOR"}, boxes As New Dialogs()
            f.Show()
            Member(f, "txtBuyer").Text = "ACME" : Member(f, "txtBuyer").Tag = 1
            Run(f, "butShow_Click", f, EventArgs.Empty)
            Assert.True(Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Any(), String.Join(" / ", boxes.Seen))
            Dim viewer = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Last()
            Dim lines = CType(CType(Member(viewer, "ReportViewer1"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport.DataSources(0).Value, DataTable)
            Assert.Contains(lines.Rows.Cast(Of DataRow)(), Function(r) r("OrderNo").ToString() = "BR-1" AndAlso Val(r("Qty")) = 70)
            viewer.Close()
        End Using
    End Sub

    ' M I S > Pending Order Detail, Format 2 (FormBookedOrder, Tag POR): the company's booked orders
    ' by the month they ship, what is shipped of them (an invoice of 100 of April's 300) and what is
    ' left, the balance carried month to month, and with "With Openning Bal." from before the From date
    ' but for what is left of a closed line.
    <Fact>
    Public Sub ThePendingOrderFormat2CarriesEachMonthsBalance()
        Dim april = NewOrder("PO2-4", 300), may = NewOrder("PO2-5", 200)
        Server.Service().ExecuteQuery("update tblOrderDtl set CompanyId = 37, ShipDt = '2029-04-10' where OrderId = " & april & "; " &
            "update tblOrderDtl set CompanyId = 37, ShipDt = '2029-05-20' where OrderId = " & may & "; " &
            "insert into tblCommercialInvoiceHdr (InvoiceNo, InvoiceDate, CompanyId, BuyerId, FactoryId) values ('INV-PO2', '2029-04-12', 37, 1, 1); " &
            "insert into tblCommercialInvoiceDtl (InvoiceId, OrderId, Shipped_Qty, Buyer_Price) values (last_insert_rowid(), " & april & ", 100, 2.5)")
        Using f As New Target.FormBookedOrder With {.Tag = "POR"}, boxes As New Dialogs()
            f.Show()
            Member(f, "txtCompany").Tag = 37
            ' Format 1 leaves the date filter's tick box uncovered; Format 2 lays "As On Date" over it.
            Assert.False(Member(f, "LabelAsOnDate").Visible)
            Member(f, "ComboBoxFormat").SelectedIndex = 1
            Assert.True(Member(f, "LabelAsOnDate").Visible)
            ' Each month: ordered, its value, shipped, its value, left, its value, opening, closing, their values.
            Dim report = Function()
                             Run(f, "butShow_Click", f, EventArgs.Empty)
                             Assert.True(Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Any(), String.Join(" / ", boxes.Seen))
                             Dim viewer = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Last()
                             Dim months = CType(CType(Member(viewer, "ReportViewer1"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport.DataSources(0).Value, DataTable)
                             viewer.Close()
                             Return months.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", {"Shipped_Year", "Shipped_Month", "Order_Qty", "Ordervalue", "ShippedQty", "Shippedvalue", "Current_BalanceQty", "PendingValue", "Openning_BalanceQty", "Closing_BalanceQty", "opening_balancevalue", "closing_balancevalue"}.Select(Function(c) r(c).ToString()))).ToArray()
                         End Function
            Member(f, "dtShipFrom").Value = New Date(2029, 4, 1) : Member(f, "dtShipTo").Value = New Date(2029, 5, 31)
            Assert.Equal({"2029 Apr 300 750 100 250 200 500 0 200 0 500", "2029 May 200 500 0 0 200 500 200 400 500 1000"}, report())
            Member(f, "dtShipFrom").Value = New Date(2029, 5, 1)
            Member(f, "CheckBoxWithOpenning").Checked = True
            Assert.Equal({"2029 May 200 500 0 0 200 500 200 400 500 1000"}, report())
            ' What is left of a closed line is not carried on.
            Server.Service().ExecuteQuery("update tblOrderDtl set Closed = 'Y' where OrderId = " & april)
            Assert.Equal({"2029 May 200 500 0 0 200 500 0 200 0 500"}, report())
        End Using
    End Sub

    ' Trim Requisition (frmIPOReq by its Tag TRIMIPO): Print writes the IPO's trim specification
    ' and its required date into the report it shows.
    <Fact>
    Public Sub TheTrimRequisitionPrintsTheIposTrims()
        Dim orderId = NewOrder("TR-1", 60)
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Dim assort As New DataSet
        assort.Tables.Add(Table("tblAssortHdr", "Orderid", orderId, "Color", "RED", "ColorSlNo", 1, "Qty", 60, "OrderQty", 60, "AssortType", "S", "ColorId", 76))
        assort.Tables.Add(Table("tblAssortDtl", "Orderid", orderId, "Color", "RED", "ColorSlNo", 1, "Qty", 60, "OrderQty", 60, "ASize", "S", "SizeSlNo", 1, "ColorId", 76, "SizeId", 17))
        Assert.Equal("", Server.Service().rAssortmentInsert(Doc(assort)))
        Dim spec As New DataSet
        spec.Tables.Add(Table("tblTrimSpec", "Ipono", ipo, "OrderId", orderId, "Spno", 0, "InsertId", 0, "ItemDesc", "ZIP 7 INCH", "Cons", 1, "Estimate", 60, "Source", "Local"))
        Assert.Equal("", Server.Service().TrimSpecSave(Doc(spec)))
        Using f As New Target.frmIPOReq With {.Tag = "TRIMIPO"}, boxes As New Dialogs()
            f.Show()
            Member(f, "txtIpoNo").Text = ipo
            Run(f, "CmdPrint_Click", f, EventArgs.Empty)
            Assert.True(IO.File.Exists(Application.CommonAppDataPath & "\Report.html"), String.Join(" / ", boxes.Seen))
            Assert.Contains("ZIP 7 INCH", IO.File.ReadAllText(Application.CommonAppDataPath & "\Report.html"))
            ' ReqDt shows the IPO's required date (its PckDt), not the lines' delivery date.
            Assert.Contains("ReqDt</FONT> </TD> <TD><Font Face=Verdana size=0.5> " & CStr(New Date(2026, 12, 20)) & "&nbsp;", IO.File.ReadAllText(Application.CommonAppDataPath & "\Report.html"))
            ' Filter lists the IPO's trim items in the grid.
            Run(f, "CmdFilter_Click", f, EventArgs.Empty)
            Dim grid = Member(f, "grdOrder")
            grid.Row = 1 : grid.Col = 4
            Assert.Equal("ZIP 7 INCH", grid.Text)
        End Using
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            window.Close()
        Next
    End Sub

    ' M I S > Monthly Ordered and Shipped (FormOrderStatus, by buyer): the report gives each
    ' buyer's quantity and value ordered in the month its lines ship.
    <Fact>
    Public Sub TheMonthlyOrderedReportSumsTheBuyersOrdersOfTheMonth()
        Dim orderId = NewOrder("MO-1", 400)
        Server.Service().ExecuteQuery("update tblOrderDtl set ShipDt = '2028-03-10' where OrderId = " & orderId)
        Target.modCommon.gblUserDet.strBuyerIds = "(1)"
        Using f As New Target.FormOrderStatus, boxes As New Dialogs()
            f.Show()
            Member(f, "rbtBuyer").Checked = True
            Member(f, "TxtCompany").Tag = 1
            Member(f, "Fromdate").Value = New Date(2028, 3, 1) : Member(f, "Todate").Value = New Date(2028, 3, 31)
            Run(f, "btnview_Click", f, EventArgs.Empty)
            Dim page = IO.File.ReadAllText(Application.CommonAppDataPath & "\Report.html")
            Assert.Contains("ACME", page)
            Assert.Contains(">400<", page.Replace(" ", ""))
        End Using
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            window.Close()
        Next
    End Sub

    ' M I S > Monthly Ordered and Shipped by factory: a factory's row a buyer totals that buyer's
    ' orders alone (100 and 20 pieces at 2.00), and the factory's total counts each once.
    <Fact>
    Public Sub TheMonthlyFactoryReportTotalsEachBuyerOnce()
        Dim first = NewOrder("MF-1", 100), second = NewOrder("MF-2", 20)
        Server.Service().ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer) values (2, 'BETA'); insert into tblGenMst (AccId, AccName, AccType) values (91, 'UNIT MF', 'U'); " &
            "update tblOrderDtl set ShipDt = '2028-07-10', Rate = 2 where OrderId in (" & first & ", " & second & "); update tblOrderDtl set BuyerId = 2 where OrderId = " & second & "; " &
            "insert into tblWoHdr (WoNo, UnitId) values (9101, 91); insert into tblWoDtl (WoNo, OrderId) values (9101, " & first & "), (9101, " & second & ")")
        Target.modCommon.gblUserDet.strBuyerIds = "(1,2)"
        Using f As New Target.FormOrderStatus, boxes As New Dialogs()
            f.Show()
            Member(f, "TxtCompany").Tag = 1
            Member(f, "Fromdate").Value = New Date(2028, 7, 1) : Member(f, "Todate").Value = New Date(2028, 7, 31)
            Run(f, "btnview_Click", f, EventArgs.Empty)
            Dim page = IO.File.ReadAllText(Application.CommonAppDataPath & "\Report.html").Replace(" ", "")
            Dim total = page.Substring(page.IndexOf("FactoryTotal"))
            total = total.Substring(0, total.IndexOf("</TR>"))
            ' July's ordered and shipped pieces and values, then the factory's.
            Assert.Equal("120 240.00 0 0.00 120 240.00 0 0.00", String.Join(" ", Text.RegularExpressions.Regex.Matches(total, ">\$?([\d,.]+)</TD>").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) m.Groups(1).Value)))
        End Using
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            window.Close()
        Next
    End Sub

    ' M I S > Factory Order Report (FormFactoryOrderSheet): View hands the report the work orders
    ' of the factory chosen.
    <Fact>
    Public Sub TheFactoryOrderReportShowsTheFactorysWorkOrders()
        Server.Service().ExecuteQuery("insert into tblGenMst (AccId, AccName, AccType) values (53, 'UNIT THREE', 'U')")
        Dim orderId = NewOrder("FR-9", 35)
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Dim wo As New DataSet
        wo.Tables.Add(Table("Table1", "WoNo", 0, "OrderId", orderId, "Ipono", ipo, "WoDt", "20261205", "UnitId", 53))
        wo.Tables.Add(Table("Table2", "OrderId", orderId, "Color", "BLUE", "ColorId", 77, "ColorSlNo", 1, "ASize", "L", "SizeId", 18, "SizeSlNo", 1, "Qty", 35, "WoQty", 35, "Rate", 3))
        Dim woNo = Server.Service().WorkOrderSave(Doc(wo))
        Target.modCommon.gblUserDet.strBuyerIds = "(1)"
        Using f As New Target.FormFactoryOrderSheet, boxes As New Dialogs()
            f.Show()
            Member(f, "TxtFactory").Text = "UNIT THREE" : Member(f, "TxtFactory").Tag = 53
            Run(f, "btnview_Click", f, EventArgs.Empty)
            Assert.True(Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Any(), String.Join(" / ", boxes.Seen))
            Dim viewer = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Last()
            Dim rows = CType(CType(Member(viewer, "ReportViewer1"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport.DataSources(0).Value, DataTable)
            Assert.Equal(woNo & "|FR-9|UNIT THREE|35", rows.Rows(0)("WoNo") & "|" & rows.Rows(0)("OrderNo") & "|" & rows.Rows(0)("Factory") & "|" & rows.Rows(0)("WoQty"))
            viewer.Close()
        End Using
    End Sub

    ' The styles picked together in the style help (joined with commas, as StyleHelp writes them)
    ' each bring their work orders into the report.
    <Fact>
    Public Sub TheFactoryOrderReportShowsEveryStylePicked()
        Server.Service().ExecuteQuery("insert into tblGenMst (AccId, AccName, AccType) values (54, 'UNIT FOUR', 'U')")
        For Each orderNo In {"PK-1", "PK-2"}
            Dim orderId = NewOrder(orderNo, 20)
            Dim wo As New DataSet
            wo.Tables.Add(Table("Table1", "WoNo", 0, "OrderId", orderId, "Ipono", CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0)), "WoDt", "20261205", "UnitId", 54))
            wo.Tables.Add(Table("Table2", "OrderId", orderId, "Color", "RED", "ColorId", 78, "ColorSlNo", 1, "ASize", "M", "SizeId", 18, "SizeSlNo", 1, "Qty", 20, "WoQty", 20, "Rate", 3))
            Server.Service().WorkOrderSave(Doc(wo))
        Next
        Target.modCommon.gblUserDet.strBuyerIds = "(1)"
        Using f As New Target.FormFactoryOrderSheet, boxes As New Dialogs()
            f.Show()
            Member(f, "TxtFactory").Text = "UNIT FOUR" : Member(f, "TxtFactory").Tag = 54
            Member(f, "TxtStyle").Text = "ST-PK-1,ST-PK-2"
            Run(f, "btnview_Click", f, EventArgs.Empty)
            Assert.True(Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Any(), String.Join(" / ", boxes.Seen))
            Dim viewer = Application.OpenForms.OfType(Of Target.frmRDLCReportViewer)().Last()
            Dim rows = CType(CType(Member(viewer, "ReportViewer1"), Microsoft.Reporting.WinForms.ReportViewer).LocalReport.DataSources(0).Value, DataTable)
            Assert.Equal("PK-1|PK-2", String.Join("|", rows.Rows.Cast(Of DataRow)().Select(Function(r) r("OrderNo"))))
            viewer.Close()
        End Using
    End Sub

    ' Two commercial invoices of a new order line of 1000 pieces (its IPO's costing: printing 6.00
    ' and trims 2.40 a dozen; its factory order sheet at the factory id: 3.50 a piece, sent as the
    ' IPO list sends it, with no order in its header and a line of another order first), put in as
    ' the shipping side writes them (README): INV-id of 600 pieces on 10/02/2026 by sea and
    ' INV-(id + 1) of 400 on 05/03/2026 by air, 5.00 EURO a piece to the buyer at 1.10 to the
    ' dollar, 4.00 and 4.20 from the factory, under the master LC LC-id.
    Private Sub TwoInvoices(ByVal id As Integer)
        ' The company logged in, whose invoices the reports read.
        Target.modCommon.gblCompId = 1 : Target.modCommon.gblCompDet.CompanyId = 1
        Dim orderId = NewOrder("CI-" & id, 1000)
        Dim ipo = CInt(Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))
        Dim firstLine = NewOrder("CH-" & id, 500)
        Dim wo As New DataSet
        wo.Tables.Add(Table("Table1", "WoNo", 0, "Ipono", ipo, "WoDt", "20260105", "UnitId", id, "ConfimCost", 3.5))
        wo.Tables.Add(Table("Table2", "OrderId", firstLine, "Qty", 500))
        wo.Tables(1).Rows.Add(orderId, 1000)
        Server.Service().WorkOrderSave(Doc(wo))
        Server.Service().ExecuteQuery("insert into tblGenMst (AccId, AccName, AccType) values (" & id & ", 'FACTORY " & id & "', 'U'); " &
            "update tblOrderHdr set F_CostNo = " & id & " where IPONO = " & ipo & "; " &
            "insert into tblPreCostProcessDtl (CostNo, Process, Cost_Dzn) values (" & id & ", 'Printing', 6); insert into tblPreCostTrimDtl (CostNo, Cost_Dzn) values (" & id & ", 2.4); " &
            "insert into tblLCMaster (LCMasterId, LCNo, LcDate, LCExpiryDate) values (" & id & ", 'LC-" & id & "', '2026-01-10', '2026-12-31'); " &
            "insert into tblLcHdr (LcId, LcNo, LCMasterId) values (" & id & ", 'L-" & id & "', " & id & "); " &
            "insert into tblCommercialInvoiceHdr (InvoiceId, InvoiceNo, InvoiceDate, CompanyId, BuyerId, FactoryId, LcId, Currency, ExRate, Mode_of_Shipment) values " &
            "(" & id & ", 'INV-" & id & "', '2026-02-10', 1, 1, " & id & ", " & id & ", 'EURO', 1.1, 'Sea'), (" & id + 1 & ", 'INV-" & id + 1 & "', '2026-03-05', 1, 1, " & id & ", " & id & ", 'EURO', 1.1, 'Air'); " &
            "insert into tblCommercialInvoiceDtl (InvoiceId, OrderId, Shipped_Qty, Buyer_Price, Factory_Price) values (" & id & ", " & orderId & ", 600, 5, 4), (" & id + 1 & ", " & orderId & ", 400, 5, 4.2)")
    End Sub

    ' The trimmed texts of a grid row's cells, joined with |.
    Private Shared Function Cells(ByVal grid As Object, ByVal row As Integer, ByVal ParamArray cols() As Integer) As String
        grid.Row = row
        Return String.Join("|", cols.Select(Function(c)
                                               grid.Col = c
                                               Return Trim(grid.Text)
                                           End Function))
    End Function

    ' A report screen over two new invoices (TwoInvoices) shown with the year 2026 and their factory
    ' id picked, and loaded without a message; its grid.
    Private Function Loaded(ByVal f As Form, ByVal grid As String, ByVal factoryId As Integer, ByVal boxes As Dialogs) As Object
        TwoInvoices(factoryId)
        f.Show()
        Member(f, "DateTimePickerYear").Value = New Date(2026, 6, 1)
        Member(f, "TextBoxFactory").Tag = factoryId
        Run(f, "ButtonLoad_Click", f, EventArgs.Empty)
        Assert.Empty(boxes.Seen)
        Return Member(f, grid)
    End Function

    ' Load again with the invoice dates of April 2026, which leave both invoices out.
    Private Shared Sub AprilFindsNone(ByVal f As Form, ByVal boxes As Dialogs)
        Member(f, "checkBoxDate").Checked = True
        Member(f, "DateTimePickerFrom").Value = New Date(2026, 4, 1) : Member(f, "DateTimePickerTo").Value = New Date(2026, 4, 30)
        Run(f, "ButtonLoad_Click", f, EventArgs.Empty)
        Assert.True(boxes.Seen.Count = 1 AndAlso boxes.Seen(0).EndsWith("Records not Found!"), String.Join(" / ", boxes.Seen))
    End Sub

    ' M I S > Order Summary Report (FormOrderSummaryReport): Load with the year and a factory shows a
    ' row an invoiced order line, with the prices a piece (the factory order sheet's, the costing's
    ' printing and trims, the factory's, the buyer's and in dollars), the margin and the values; a
    ' date range that leaves the invoices out finds none.
    <Fact>
    Public Sub TheOrderSummaryReportShowsTheInvoicedLinesFigures()
        Using f As New Target.FormOrderSummaryReport, boxes As New Dialogs()
            Dim grid = Loaded(f, "GridDetails", 61, boxes)
            Assert.Equal(2, CInt(grid.MaxRows))
            Assert.Equal("CI-61|600|FACTORY 61|3.50|0.50|0.20|4.00|5.00|5.50|1.10|20.00|2400.00|2100.00|3000.00|Sea|INV-61", Cells(grid, 1, 1, 2, 3, 7, 8, 9, 15, 18, 20, 21, 22, 23, 24, 26, 29, 30))
            Assert.Equal("CI-61|400|FACTORY 61|3.50|0.50|0.20|4.20|5.00|5.50|0.88|16.00|1680.00|1400.00|2000.00|Air|INV-62", Cells(grid, 2, 1, 2, 3, 7, 8, 9, 15, 18, 20, 21, 22, 23, 24, 26, 29, 30))
            AprilFindsNone(f, boxes)
            Assert.Equal(0, CInt(grid.MaxRows))
        End Using
    End Sub

    ' The Order Summary Report of a buyer whose name has an apostrophe (O'NEIL) loads its invoiced lines.
    <Fact>
    Public Sub TheOrderSummaryReportLoadsABuyerWithAnApostrophe()
        TwoInvoices(57)
        Server.Service().ExecuteQuery("insert into tblBuyerMst (BuyerId, Buyer) values (57, 'O''NEIL'); update tblCommercialInvoiceHdr set BuyerId = 57 where InvoiceId in (57, 58)")
        Using f As New Target.FormOrderSummaryReport, boxes As New Dialogs()
            f.Show()
            Member(f, "DateTimePickerYear").Value = New Date(2026, 6, 1)
            Member(f, "TextBoxFactory").Tag = 57
            Run(f, "ButtonLoad_Click", f, EventArgs.Empty)
            Assert.Empty(boxes.Seen)
            Assert.Equal("CI-57|600 CI-57|400", Cells(Member(f, "GridDetails"), 1, 1, 2) & " " & Cells(Member(f, "GridDetails"), 2, 1, 2))
        End Using
    End Sub

    ' Logistics > Shipment Tracker Status (FormShipmentTracker): Load with the year and a factory lists
    ' the invoices with their master LC, pieces, the factory's and the buyer's values, the orders and
    ' the factory values, and their totals; another year finds none.
    <Fact>
    Public Sub TheShipmentTrackerListsTheInvoicesWithTheirTotals()
        Using f As New Target.FormShipmentTracker, boxes As New Dialogs()
            Dim grid = Loaded(f, "GridShipmentTracker", 63, boxes)
            Assert.Equal(3, CInt(grid.MaxRows))
            Assert.Equal("LC-63|10/01/2026|INV-63|10/02/2026|600|2400|3000|FACTORY 63|CI-63,|Sea|2100|2400", Cells(grid, 1, 2, 3, 6, 7, 8, 11, 14, 16, 18, 19, 28, 29))
            Assert.Equal("INV-64|400|1680|2000|Air|1400|1680", Cells(grid, 2, 6, 8, 11, 14, 19, 28, 29))
            Assert.Equal("Total|1000|4080.00|5000.00|3500.00|4080.00", Cells(grid, 3, 1, 8, 11, 14, 28, 29))
            Member(f, "DateTimePickerYear").Value = New Date(2025, 6, 1)
            Run(f, "ButtonLoad_Click", f, EventArgs.Empty)
            Assert.True(boxes.Seen.Count = 1 AndAlso boxes.Seen(0).EndsWith("Records not Found!"), String.Join(" / ", boxes.Seen))
        End Using
    End Sub

    ' Logistics > Sales Register (FormSalesTrackerReport): Load with the year and a factory lists the
    ' invoices (sheet 1) with their totals and all their shipped lines (sheet 3); a double click on an
    ' invoice shows its own lines (sheet 2); a date range that leaves the invoices out finds none.
    <Fact>
    Public Sub TheSalesRegisterListsTheInvoicesAndTheirShippedLines()
        Using f As New Target.FormSalesTrackerReport, boxes As New Dialogs()
            Dim grid = Loaded(f, "GridShipmentTracker", 65, boxes)
            Assert.Equal("1|3", grid.Sheet & "|" & grid.MaxRows)
            Assert.Equal("INV-65|10/02/2026|ACME|600|EURO|3,000.00|FACTORY 65|LC-65", Cells(grid, 1, 1, 2, 3, 4, 5, 7, 10, 11))
            Assert.Equal("INV-66|400|2,000.00", Cells(grid, 2, 1, 4, 7))
            Assert.Equal("Total|1,000|5,000.00", Cells(grid, 3, 1, 4, 7))
            grid.Sheet = 3
            Assert.Equal("INV-65 / 10/02/2026|ACME|CI-65|600|5|EURO|3,000.00|1.100|3,300.00", Cells(grid, 1, 1, 2, 4, 8, 9, 10, 11, 12, 13))
            Assert.Equal("Total|1,000|5,500.00", Cells(grid, 3, 1, 8, 13))
            grid.Sheet = 1
            grid.SetActiveCell(1, 2)
            Run(f, "GridShipmentTracker_DblClick", grid, New AxFPUSpreadADO._DSpreadEvents_DblClickEvent(1, 2))
            Assert.Equal("2|2", grid.Sheet & "|" & grid.MaxRows)
            Assert.Equal("INV-66|CI-65|400|2,000.00", Cells(grid, 1, 1, 3, 6, 9))
            AprilFindsNone(f, boxes)
            grid.Sheet = 3
            Assert.Equal(0, CInt(grid.MaxRows))
        End Using
    End Sub

    ' Assortment Details refuses a save whose colour and size quantities do not add up to the order
    ' line's quantity, and keeps nothing.
    <Fact>
    Public Sub AnAssortmentShortOfTheOrderQuantityIsRefused()
        Dim orderId = NewOrder("ASR-2", 100)
        Dim ipo = Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0)
        Using f As New Target.frmAssortment, boxes As New Dialogs()
            f.Show()
            f.LoadOrders(CInt(ipo))
            With Member(f, "grdAssort")
                .MaxCols = 6
                .Row = 0 : .Col = 6 : .Text = "S" : .CellTag = "11"
                .MaxRows = 1
                .Row = 1 : .Col = 1 : .Text = "RD-RED" : .CellTag = "71"
                .Col = 2 : .Text = "S"
                .Col = 6 : .Text = "90"
            End With
            Click(f, "Save")
            Assert.Contains(boxes.Seen, Function(m) m.Contains("Order Qty Not Matching"))
        End Using
        Assert.Equal(0, Tables(Server.Service().AssortRet(orderId, "Record")).Tables.Count)
    End Sub

    ' Assortment Details: once a fabric spec is raised against the order line, a size heading clicked
    ' and F2 open no size lookup, and the size stays.
    <Fact>
    Public Sub ASpecifiedOrdersSizesAreNotChangedThroughTheSizeLookup()
        Dim orderId = NewOrder("ASR-4", 100)
        Server.Service().ExecuteQuery("insert into tblSizeMst (SizeId, Sizes, SizeSlNo) values (741, 'XL', 741); update tblOrderDtl set Assorted = 'Y', FabSpec = 'Y' where OrderId = " & orderId &
                                      "; insert into tblAssortHdr (AssortId, OrderId, Color, ColorSlNo, Qty, OrderQty, Allow, AssortType, Rate, ColorId) values (741, " & orderId & ", 'RED', 1, 100, 100, 0, 'S', 2.5, 71)" &
                                      "; insert into tblAssortDtl (AssortId, OrderId, Color, ColorSlNo, Qty, OrderQty, ASize, SizeSlNo, Ratio, ColorId, SizeId) values (741, " & orderId & ", 'RED', 1, 100, 100, 'S', 1, 0, 71, 11)")
        Using f As New Target.frmAssortment, boxes As New Dialogs()
            f.Show()
            ' As the order lookup fills it from the order line.
            f.GetType().GetField("StrFabSpec", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, "Y")
            Run(f, "ReterivalIPo", orderId)
            Click(f, "Edit")
            Dim grid = Member(f, "grdAssort")
            Run(f, "grdAssort_ClickEvent", grid, New AxFPSpread._DSpreadEvents_ClickEvent(6, 0))
            Run(f, "grdAssort_KeyDownEvent", grid, New AxFPSpread._DSpreadEvents_KeyDownEvent(Keys.F2, 0))
            grid.Row = 0 : grid.Col = 6
            Assert.Equal("S", grid.Text)
        End Using
    End Sub

    ' Assortment Details: a size inserted beside a size column is read-only in a ratio colour's Qty
    ' row, as the other sizes there are.
    <Fact>
    Public Sub ASizeAddedBesideASizeIsReadOnlyInTheQtyRow()
        Dim ipo = Tables(Server.Service().ExecuteQuery("select IpoNo from tblOrderDtl where OrderId = " & NewOrder("ASR-3", 100))).Tables(0).Rows(0)(0)
        Using f As New Target.frmAssortment, boxes As New Dialogs()
            f.Show()
            f.LoadOrders(CInt(ipo))
            Member(f, "optRatio").Checked = True
            Run(f, "btnColorAdd_Click", Nothing, EventArgs.Empty)
            Dim grid = Member(f, "grdAssort")
            grid.SetActiveCell(6, 3)
            Run(f, "btnSizeAdd_Click", Nothing, EventArgs.Empty)
            grid.Row = 3 : grid.Col = 2
            Assert.Equal("RQ", grid.Text)
            grid.Col = 7
            Assert.Equal(5, CInt(grid.CellType))
        End Using
    End Sub

    ' The Factory Order Sheet refuses more than the IPO's assortment holds for a colour and size.
    <Fact>
    Public Sub AFactoryOrderSheetBeyondTheAssortmentIsRefused()
        Dim ipo As String
        Using boxes As New Dialogs(), f = NewSheet("WO-2", 10)
            ipo = Member(f, "txtIpoNo").Text
            With Member(f, "grdDetails")
                .Row = 2 : .Col = 3 : .Text = "11"
            End With
            Click(f, "Save")
            Assert.Contains(boxes.Seen, Function(m) m.Contains("Please Enter Less the Total Qty"))
        End Using
        Assert.Equal(0, Tables(Server.Service().ExecuteQuery("select WoNo from tblWoHdr where Ipono = " & ipo)).Tables.Count)
    End Sub

    ' The buyer order as frmBuyerOrder.Save sends it, read back as frmBuyerOrder.Retrieve reads it.
    <Fact>
    Public Sub ABuyerOrderSavedIsReadBackAndDeleted()
        Server.Service().ExecuteQuery("insert into tblSampleHdr (SampNo, SamplesNo) values (41, 6); insert into tblProdProcessMst (ProdProcessId, ProdName) values (9611, 'Washing');" &
                                      " insert into tblPreCostProcessDtl (CostNo, Process, ProdProcessId, StylishId, FromTorsatra, Slno) values (9611, 'Washing', 9611, 0, 'Y', 1)")
        Dim ds As New DataSet
        ds.Tables.Add(Table("tblBuyerHdr", "CompanyId", 1, "BuyerId", 0, "IPONO", 0, "IPODt", "20261201", "PckDt", "20261220", "UserId", 1, "TotalQty", 500, "OrderType", "B", "StyleNo", "ST-1", "OpType", "New", "F_SampleNo", 41))
        ds.Tables.Add(Table("tblBuyerDtl", "OrderId", 0, "CompanyId", 1, "ORderNo", "ORD-T1", "Qty", 500, "Rate", 2.5, "OrderDt", "20261201", "ShipDt", "20270115", "FacDelDt", "19000101", "OrderSLNo", 1))
        ds.Tables.Add(Table("tblInstDtl", "IPONO", 0, "Inst", "Fold flat", "Instype", "P", "SlNO", 1))
        ' The costing's processes as the screen names them when the order is booked from it (its Process list).
        Dim processes = Server.Service().RetrieveProcessName(9611) : processes.Tables(0).TableName = processes.Tables(1).Rows(0)(0) : ds.Tables.Add(processes.Tables(0).Copy)
        Dim countries As New DataSet("CountryOrder")
        countries.Tables.Add(Table("tblOrderCountryDtl", "IPONO", 0, "CountryID", 0, "nQty", 500, "OrderSLNO", 1, "ConSLNo", 1, "DelDt", "20270115"))
        Dim ipo = Server.Service().tBuyerOrderSaveV2(Doc(ds), Doc(countries))
        Assert.True(Val(ipo) > 0, ipo)

        Dim back = Server.Service().tBuyerOrderRetrieve(CInt(ipo))
        Assert.Equal("TableName1", back.Tables(1).Rows(0)(0))
        Assert.Equal(CDate("2026-12-01"), CDate(back.Tables(0).Rows(0)("IPODt")))
        Assert.Equal("TARGET GARMENTS|ST-1", back.Tables(0).Rows(0)("Company") & "|" & back.Tables(0).Rows(0)("StyleNo"))
        Assert.Equal("ORD-T1|500|19000101", back.Tables(2).Rows(0)("OrderNo") & "|" & back.Tables(2).Rows(0)("Qty") & "|" & back.Tables(2).Rows(0)("DelDt"))
        Assert.Equal("Fold flat|P", back.Tables(6).Rows(0)("Ins") & "|" & back.Tables(6).Rows(0)("InsType"))
        ' The sample's own number as the screen shows it; the split's date as the split grid swaps it.
        Assert.Equal("6|01/15/2027", back.Tables(0).Rows(0)("Samplesno") & "|" & back.Tables(4).Rows(0)("DelDt"))
        ' The processes come back under the name the Process button reads.
        Assert.Equal("tblOrderProcMst|Washing|Y", back.Tables(11).Rows(0)(0) & "|" & back.Tables(10).Rows(0)("ProdName") & "|" & back.Tables(10).Rows(0)("FromTorsatra"))
        ' The same order number under another IPO is refused.
        Assert.Equal("~*~", Server.Service().tBuyerOrderSaveV2(Doc(ds), Doc(countries)))
        ' Saved again as edited, the line keeps what the screen does not send (its issued quantity).
        Dim orderId = back.Tables(2).Rows(0)("OrderId")
        Server.Service().ExecuteQuery("update tblOrderDtl set WdQty = 7 where OrderId = " & orderId)
        ds.Tables("tblBuyerHdr").Rows(0)("IPONO") = ipo : ds.Tables("tblBuyerDtl").Rows(0)("OrderId") = orderId
        Assert.Equal(ipo, Server.Service().tBuyerOrderSaveV2(Doc(ds), Doc(countries)))
        Assert.Equal("7", Tables(Server.Service().ExecuteQuery("select WdQty from tblOrderDtl where OrderId = " & orderId)).Tables(0).Rows(0)(0))

        Assert.Equal("", Server.Service().tBuyerOrderDelete(CInt(ipo)))
        Assert.Equal(0, Server.Service().tBuyerOrderRetrieve(CInt(ipo)).Tables(0).Rows.Count)
    End Sub

    ' Buyer Order: an order line's Qty left by the arrow key (the screen moves the cell itself) gets
    ' the costing's rate in its blank Rate.
    <Fact>
    Public Sub LeavingAnOrderLinesQuantityFillsItsRateFromTheCosting()
        Using f As New Target.frmBuyerOrder, boxes As New Dialogs()
            f.Show()
            Member(f, "txtCostNo").Tag = 1
            Member(f, "txtCostRate").Text = "12.5"
            Dim grid = Member(f, "fpDetail")
            grid.SetActiveCell(6, 2)
            grid.Row = 2 : grid.Col = 6 : grid.Text = "200"
            Run(f, "fpDetail_KeyDownEvent", grid, New AxFPSpreadADO._DSpreadEvents_KeyDownEvent(Keys.Right, 0))
            grid.Row = 2 : grid.Col = 8
            Assert.Equal(12.5, Val(grid.Text))
        End Using
    End Sub

    ' Buyer Order, the destination split of an order line: a quantity entered in a ticked row
    ' gives the split's total, and closing the split names the ticked row's destination in the line.
    <Fact>
    Public Sub TheDestinationSplitTotalsItsTickedRowAndNamesItsDestination()
        Using f As New Target.frmBuyerOrder, boxes As New Dialogs()
            f.Show()
            Dim dest = Member(f, "grddest")
            dest.Row = 1 : dest.Col = 3 : dest.Text = "LONDON"
            dest.Row = 2 : dest.Col = 1 : dest.Text = "1"
            dest.Col = 3 : dest.Text = "PARIS"
            dest.Col = 5 : dest.Text = "300"
            Run(f, "grddest_Change", dest, New AxFPSpreadADO._DSpreadEvents_ChangeEvent(5, 2))
            Assert.Equal("300", Member(f, "txtTotQty").Text)
            Run(f, "CmdClose_Click", f, EventArgs.Empty)
            Dim grid = Member(f, "fpDetail")
            grid.Row = grid.ActiveRow : grid.Col = 12
            Assert.Equal("PARIS (+)", Trim(grid.Text))
        End Using
    End Sub

    ' Buyer Order > Process: a process typed in without a pick from the list (so with no id) and
    ' kept with Back is shown, ticked, when the list is opened again.
    <Fact>
    Public Sub AProcessTypedInWithoutAPickShowsAgain()
        Dim kept As DataTable
        Using f As New Target.frmBuyerOrderNew(Nothing, "P")
            f.Show()
            Dim grid = Member(f, "grdDetailsProcess")
            grid.Row = 1 : grid.Col = 1 : grid.Text = "1"
            grid.Col = 2 : grid.Text = "HAND WASH"
            Run(f, "Button1_Click", f, EventArgs.Empty)
            kept = f.DTPrc
        End Using
        Using f As New Target.frmBuyerOrderNew(kept, "P"), boxes As New Dialogs()
            f.Show()
            Dim grid = Member(f, "grdDetailsProcess")
            grid.Row = 1 : grid.Col = 2
            Assert.Equal("HAND WASH", grid.Text)
        End Using
    End Sub

    ' A buyer order repeated from another (Repeat IPO: its lines still carry the OrderIds they were
    ' copied from) is saved as a new IPO with lines of its own; the first IPO keeps its line.
    <Fact>
    Public Sub ARepeatedBuyerOrderLeavesTheFirstOrdersLines()
        Dim first = NewOrder("RP-1", 50)
        Dim ds As New DataSet
        ds.Tables.Add(Table("tblBuyerHdr", "CompanyId", 1, "BuyerId", 1, "IPONO", 0, "IPODt", "20261201", "PckDt", "20261220", "UserId", 1, "TotalQty", 50, "OrderType", "B", "StyleNo", "ST-RP", "OpType", "New"))
        ds.Tables.Add(Table("tblBuyerDtl", "OrderId", first, "CompanyId", 1, "BuyerId", 1, "ORderNo", "RP-2", "Qty", 50, "Rate", 2.5, "OrderDt", "20261201", "ShipDt", "20270115", "FacDelDt", "19000101", "OrderSLNo", 1))
        Dim ipo = Server.Service().tBuyerOrderSaveV2(Doc(ds), Doc(New DataSet))
        Assert.Equal("RP-1", Tables(Server.Service().ExecuteQuery("select OrderNo from tblOrderDtl where OrderId = " & first)).Tables(0).Rows(0)(0))
        Assert.NotEqual(CStr(first), CStr(Tables(Server.Service().ExecuteQuery("select OrderId from tblOrderDtl where IpoNo = " & Val(ipo))).Tables(0).Rows(0)(0)))
    End Sub
End Class
