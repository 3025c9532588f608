Imports VB = Microsoft.VisualBasic
Imports System.IO.StreamReader
Imports System.Xml
Imports System.Xml.XPath
Imports System.Math
Partial Public Class FormMerchandiserSummaryReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the summary grid for the chosen year. It builds the filter text, calls the web
    ''' service, and then writes one row per order detail with per-piece costs, profit and margin.
    ''' It adds a total row for each buyer and a grand total row at the end.
    ''' </summary>
    Private Function LoadGrid()

        ' The service proxy is created fresh on each load and makes one call,
        ' FillDatasetFromProcedure, further down. The three parameter objects are filled in only
        ' after both filter strings are built. They are then packed into MerchandiserParam in the
        ' order the procedure call receives them.
        Dim MerchandiserService As New WovenServ.WovenService
        Dim MerchandiserParam() As WovenServ.SqlParameter
        Dim MerchandiserParam1, MerchandiserParam2, MerchandiserParam3 As New WovenServ.SqlParameter


        ' grs holds the table 1 rows for one order and one customer, as DataTable.Select returns
        ' them. Its order follows table 1, and its length is zero when the pair has no detail
        ' rows, in which case nothing is written for that order.
        Dim grs() As DataRow
        Dim grs1() As DataRow
        Dim dtorders As DataTable
        Dim ds As DataSet
        ' strcond and strcond1 start empty, and each filter piece begins with And, so pieces can
        ' be appended in any combination with no separator check. The procedure receives the
        ' finished text as its two condition parameters.
        Dim strsql, strcond, strcond1, strcond2, strcond4 As String
        strcond = ""
        strcond1 = ""

        Dim Style As String

        ' The XML document only carries data. The service result is loaded into it, and cnvtToDs
        ' produces the DataSet that every loop below reads by table index.
        Dim docall As New XmlDataDocument
        ds = New DataSet
        dtorders = New DataTable


        strcond4 = ""
        strcond2 = ""
        Style = ""
        ' The label is shown before the blocking service call so the user sees that the load has
        ' started.
        LblMessage.Visible = True
        ' DoEvents lets the label repaint before the service call blocks the UI thread. It also
        ' handles any other queued window messages, including clicks, while the load runs.
        Application.DoEvents()
        LblMessage.Visible = True
        LblMessage.Text = "Getting Data From Server" & vbCrLf & "       Please Wait..."
        Dim Shipments As String

        ' OrderQty is the quantity that both the selling value and the PO cost of a row are
        ' multiplied by. ShippedQty is read back from its cell the same way, but the shipped
        ' totals are taken from the cell text directly.
        Dim OrderQty, ShippedQty As Decimal

        ' Of these per-piece prices, FactoryPriceinUSD is the one that starts the per-piece cost
        ' sum. The GBP and EURO factory prices go straight from the data row into the grid.
        Dim FactoryPriceinGBP As Decimal
        Dim FactoryPriceinEURO As Decimal
        Dim FactoryPriceinUSD As Decimal
        Dim TorsatraPriceinGBP As Decimal
        Dim TorsatraPriceinEURO As Decimal
        Dim TorsatraPriceinUSD As Decimal

        ' OrderId and ColorId are taken from each detail row. They are the keys used to find that
        ' row's cost lines in tables 3 and 4. Trim is applied on the detail side only, so spaces
        ' around an id in the cost tables stop a match.
        Dim OrderId, ColorId As String
        Dim FactoryInvValueinGBP As Decimal
        Dim FactoryInvValueinEURO As Decimal
        Dim FactoryInvValueinUSD As Decimal
        Dim TorsatraInvValueinUSD As Decimal

        Dim ModeOfShipments As String

        Dim CustomClearanceCost, VatonTorsatraValue, TestingDNandairfreightandothercharges, POCostExcludingPrintandFactoryInvoicedPrice, TotalPONCost As Decimal

        Dim CustomerFldContent As String
        Dim TotalProfitincludingVAT, TotalProfitexcludingVAT, TotalPrintCost, AirFrieghtCostTorsatra, AirFrieghtCostFactory As Decimal

        Dim tstatus As Boolean


        Dim pCustomer, sIncoTrems As String

        ' cntActivityCode walks the customers of table 2 and cnt walks the orders of table 0. rcnt
        ' walks the matched detail rows, rcnt3 and rcnt4 walk cost tables 3 and 4, and colcnt and
        ' colcnt1 walk the header columns when total cells are placed by tag.
        Dim rcnt, cnt, cntActivityCode, rcnt3, rcnt4, colcnt, colcnt1 As Integer

        ' Values read from PerPcsRate (airamount1, seaamount1, deliveryamount1, customclrance1,
        ' Testingandotherc, Testingandotherc1, printtotal, royalty, DNAdjust,
        ' ImpAccandImpairfreight and AccessoriesPerPc) feed the cost-per-piece column. Values read
        ' from TotalAmount feed the PO cost sums and the cost totals.
        Dim airamount1, seaamount1, deliveryamount1, customclrance1, ImpAccandImpairfreight, Testingandotherc, printtotal, royalty, printcost1, Testingandotherc1, Supplierallowance, Supplierallowance1, DNAdjust, TotalCost, TotalCost1, TotalPOCost, TotalPOCost1, TotalPrintCost1 As Decimal
        Dim AmountInDeliveryCharge, AccessoriesPerPc, SeaFreightAmount, OtherChargesAmount, TestingAmount, DebitNoteAmount As Decimal
        Dim AirFreightCost, ImportAirCost, DeliveryCost, SeaFreightCost, CustomClearance, OtherCost, PrintCost, TestingCost, DebitNoteCost As Decimal
        ' The Total* cost variables add up every matching line of one type for a detail row.
        ' AirFreightCost and its neighbours keep only the last matching line. Both groups are
        ' cleared before each detail row's scan.
        Dim TotalImportAirCost, TotalDeliveryCost, TotalSeaFreightCost, TotalCustomClearance, TotalOtherCost As Decimal
        Dim AmountFreightTorsatra, AmountFreightFactory As Decimal
        Dim TotalPOCostExcludingPrintandFactoryInvoicedPriceonTorsatraValue, TotalPOCostwithallcost, TotalPurchaseAllowance, DiscountonTorsatraValue, TotalPOCostValue As Decimal


        ' Any exception inside the load is caught at the end and shown in a message box, whether
        ' it comes from the service call, the XML parse, a missing column or a failed conversion.
        Try

            ' Clearing the rows first means each load rebuilds the grid, with rows then appended
            ' by raising MaxRows.
            GridMerchandiserOrderSummay15A.MaxRows = 0

            ' GrandTotalFld and SubTotalFld are declared outside this method, so they keep their
            ' values from one load to the next. The fields the loops add to are zeroed here so a
            ' second load does not start from the previous report's totals.
            GrandTotalFld.ActualFactoryValue = 0
            GrandTotalFld.Comminsion = 0
            GrandTotalFld.Deliverycost = 0
            GrandTotalFld.FaightAmount = 0
            GrandTotalFld.OrderQty = 0
            GrandTotalFld.ShippedQty = 0

            GrandTotalFld.FaightAmount = 0
            GrandTotalFld.InvoiceValueInEuro = 0
            GrandTotalFld.InvoiceValueInGBP = 0
            GrandTotalFld.InvoiceValueInUSD = 0
            GrandTotalFld.NoOfPcs = 0
            GrandTotalFld.TorsatraValueInEuro = 0
            GrandTotalFld.TorsatraValueInGBP = 0
            GrandTotalFld.TorsatraValueInUSD = 0
            GrandTotalFld.ReverseFactoryValue = 0

            GrandTotalFld.SeeFrightCost = 0
            GrandTotalFld.AirFrieghtCost = 0
            GrandTotalFld.DeliveryFrieghtCost = 0
            GrandTotalFld.SupplierTotal = 0
            GrandTotalFld.POCost = 0
            GrandTotalFld.ActualProfit = 0
            GrandTotalFld.ImportAirFrieghtCost = 0
            GrandTotalFld.CustomClearance = 0
            GrandTotalFld.OtherCost = 0
            GrandTotalFld.AirFrieghtCostFactory = 0
            GrandTotalFld.AirFrieghtCostTorsatra = 0
            GrandTotalFld.TotalPOCostwithallcost = 0
            GrandTotalFld.TotalProfitincludingVAT = 0
            GrandTotalFld.BuyerCustomClearance = 0
            GrandTotalFld.BuyerOtherCost = 0
            GrandTotalFld.BuyerAirFrieghtCost = 0
            GrandTotalFld.BuyerImportAirFrieghtCost = 0
            GrandTotalFld.BuyerDeliveryFrieghtCost = 0
            GrandTotalFld.BuyerSeeFrightCost = 0
            GrandTotalFld.BuyerAirFrieghtCostTorsatra = 0
            GrandTotalFld.BuyerAirFrieghtCostFactory = 0
            GrandTotalFld.BuyerSupplierTotal = 0

            ' SubTotalFld is cleared at two points. TotPOCost, TotActualProfit and the Tot cost
            ' fields are cleared after each order. The Tot quantity and value fields,
            ' TotBuyerPOCost and TotBuyerActualProfit are cleared after each buyer total row.
            ' Check both reset blocks before adding a field.
            SubTotalFld.OrderQty = 0
            SubTotalFld.TotOrderQty = 0
            SubTotalFld.ShippedQty = 0
            SubTotalFld.TotShippedQty = 0
            SubTotalFld.InvoiceValueInEuro = 0
            SubTotalFld.InvoiceValueInGBP = 0
            SubTotalFld.InvoiceValueInUSD = 0
            SubTotalFld.TotInvoiceValueInEuro = 0
            SubTotalFld.TotInvoiceValueInGBP = 0
            SubTotalFld.TotInvoiceValueInUSD = 0
            SubTotalFld.TorsatraValueInEuro = 0
            SubTotalFld.TorsatraValueInGBP = 0
            SubTotalFld.TorsatraValueInUSD = 0
            SubTotalFld.TotTorsatraValueInEuro = 0
            SubTotalFld.TotTorsatraValueInGBP = 0
            SubTotalFld.TotTorsatraValueInUSD = 0
            SubTotalFld.TotalPOCostwithallcost = 0
            SubTotalFld.TotTotalPOCostwithallcost = 0
            SubTotalFld.TotalProfitincludingVAT = 0
            SubTotalFld.TotTotalProfitincludingVAT = 0
            SubTotalFld.TotAirFrieghtCost = 0
            SubTotalFld.TotImportAirFrieghtCost = 0
            SubTotalFld.TotDeliveryFrieghtCost = 0
            SubTotalFld.TotSeeFrightCost = 0
            SubTotalFld.TotCustomClearance = 0
            SubTotalFld.TotOtherCost = 0
            SubTotalFld.TotAirFrieghtCostTorsatra = 0
            SubTotalFld.TotAirFrieghtCostFactory = 0
            SubTotalFld.TotPOCost = 0
            SubTotalFld.TotBuyerPOCost = 0
            SubTotalFld.TotActualProfit = 0
            SubTotalFld.TotBuyerActualProfit = 0


            ' Two filters are built because the procedure takes two condition strings. strcond
            ' uses the header columns OH.ShipDt and OH.FactoryId, while strcond1 uses OD.ShipDt
            ' and WH.UnitId. Each piece starts with And, so the text has to follow a condition
            ' already in the query.
            strcond = strcond & " And OH.CompanyId=" & Val(gblCompId)

            ' Only the year of the picker value is used. The month and day it holds make no
            ' difference, so any date within a year selects that whole year.
            strcond = strcond & " And YEAR(OH.ShipDt) = " & VB.Year(DateTimePickerYear.Value)


            ' The selected buyer id is kept in the text box Tag. Val turns an empty or non-numeric
            ' Tag into 0, which leaves the buyer unfiltered.
            If Val(TextBoxBuyer.Tag) > 0 Then
                strcond = strcond & " And OH.BuyerId = " & Val(TextBoxBuyer.Tag)
            End If

            ' On the header side the factory filter tests OH.FactoryId. The matching piece for
            ' strcond1 below tests WH.UnitId with the same tag value.
            If Val(TextBoxFactory.Tag) > 0 Then
                strcond = strcond & " And OH.FactoryId = " & Val(TextBoxFactory.Tag)
            End If

            ' The date range is added on top of the year filter, so a range outside the chosen
            ' year returns nothing.
            If checkBoxDate.Checked = True Then
                ' Both picker values go through DtToYMD and are quoted as text in the query. SQL
                ' BETWEEN includes both end points, so ships on the From and To days are kept.
                strcond = strcond & " and OH.ShipDt between '" & DtToYMD(DateTimePickerFrom.Value) & "' and '" & DtToYMD(DateTimePickerTo.Value) & "'"
            End If

            ' Keep this list in step with strcond: each filter appears in both, written against
            ' the aliases each string uses.
            strcond1 = strcond1 & " And OH.CompanyId=" & Val(gblCompId)

            ' strcond1 tests the detail ship date OD.ShipDt, while strcond tests the header date
            ' OH.ShipDt. The two filters can therefore select different rows when a detail line
            ' ships in a different year from its header.
            strcond1 = strcond1 & " And YEAR(OD.ShipDt) = " & VB.Year(DateTimePickerYear.Value)

            If Val(TextBoxBuyer.Tag) > 0 Then
                strcond1 = strcond1 & " And OH.BuyerId = " & Val(TextBoxBuyer.Tag)
            End If

            If Val(TextBoxFactory.Tag) > 0 Then
                ' The same factory tag that filters OH.FactoryId in strcond is applied here to
                ' WH.UnitId.
                strcond1 = strcond1 & " And WH.UnitId = " & Val(TextBoxFactory.Tag)
            End If

            If checkBoxDate.Checked = True Then
                strcond1 = strcond1 & " and OD.ShipDt between '" & DtToYMD(DateTimePickerFrom.Value) & "' and '" & DtToYMD(DateTimePickerTo.Value) & "'"
            End If

            ' Parameter names must match those the stored procedure declares. The DbType comes
            ' from the service's own enumeration, and both filter strings are passed as text.
            MerchandiserParam1.ParameterName = "@StrCond"
            MerchandiserParam1.DbType = WovenServ.DbType.String
            MerchandiserParam1.Value = strcond

            MerchandiserParam2.ParameterName = "@StrCond1"
            MerchandiserParam2.DbType = WovenServ.DbType.String
            MerchandiserParam2.Value = strcond1

            ' The colour flag goes to the procedure as the single letters Y or N, read from the
            ' same check box that later decides whether the Color column is hidden.
            MerchandiserParam3.ParameterName = "@WithColour"
            MerchandiserParam3.DbType = WovenServ.DbType.String
            If ChkColorWise.Checked = True Then
                MerchandiserParam3.Value = "Y"
            Else
                MerchandiserParam3.Value = "N"
            End If

            ' The array holds the two condition strings first and the colour flag last, and this
            ' is the form the service call takes.
            MerchandiserParam = New WovenServ.SqlParameter() {MerchandiserParam1, MerchandiserParam2, MerchandiserParam3}

            ' The service returns the procedure result as XML, which is loaded and turned back
            ' into a DataSet.
            Shipments = MerchandiserService.FillDatasetFromProcedure("ProcMerchandiserOrderSummay15ANew", MerchandiserParam).OuterXml
            docall.LoadXml(Shipments)
            ds = cnvtToDs(docall)

            ' The loops below read tables 0 to 4, so a result with fewer than five tables is
            ' treated as no data and the Excel button stays disabled.
            If ds.Tables.Count < 5 Then
                MsgBox("Records not Found!", MsgBoxStyle.Information, Me.Text)
                GridMerchandiserOrderSummay15A.MaxRows = 0
                ButtonExcel.Enabled = False
                ' LoadGrid declares no return type and never assigns its own name. It therefore
                ' returns Nothing here and on every other path, and callers get no result from it.
                Exit Function
            End If
            ' The Excel button is enabled only after the table count check passes, so it stays
            ' disabled after a load that found no data.
            ButtonExcel.Enabled = True

            tstatus = False
            pCustomer = ""
            sIncoTrems = ""
            CustomerFldContent = ""
            OrderId = ""
            ColorId = ""

            ' These working values start from zero before the first detail row. Per-piece rates
            ' are cleared only after each order, not before each detail row. Within one order, a
            ' rate found for an earlier detail row therefore stays in effect for a later row whose
            ' cost lines have no entry of that type.
            OrderQty = 0
            ShippedQty = 0
            SeaFreightAmount = 0
            seaamount1 = 0
            AirFrieghtCostFactory = 0
            airamount1 = 0
            AirFrieghtCostTorsatra = 0
            ImpAccandImpairfreight = 0
            AmountInDeliveryCharge = 0
            deliveryamount1 = 0
            SeaFreightCost = 0
            AirFreightCost = 0
            ImportAirCost = 0
            CustomClearanceCost = 0
            customclrance1 = 0
            CustomClearance = 0
            Supplierallowance = 0
            FactoryPriceinUSD = 0
            FactoryInvValueinUSD = 0
            TotalCost1 = 0
            FactoryInvValueinEURO = 0
            printcost1 = 0
            printtotal = 0
            PrintCost = 0
            TotalPOCost = 0
            TestingDNandairfreightandothercharges = 0
            AccessoriesPerPc = 0
            POCostExcludingPrintandFactoryInvoicedPrice = 0
            TestingAmount = 0
            Testingandotherc1 = 0
            TestingCost = 0
            TotalPrintCost = 0
            royalty = 0
            TotalPrintCost1 = 0
            DebitNoteAmount = 0
            DNAdjust = 0
            DebitNoteCost = 0
            TotalPurchaseAllowance = 0
            DiscountonTorsatraValue = 0
            TotalPOCostValue = 0
            OtherCost = 0
            OtherChargesAmount = 0
            Testingandotherc = 0
            TotalPOCostExcludingPrintandFactoryInvoicedPriceonTorsatraValue = 0
            VatonTorsatraValue = 0
            TotalPOCostwithallcost = 0
            TotalProfitexcludingVAT = 0
            FactoryPriceinGBP = 0
            FactoryPriceinEURO = 0
            TotalProfitincludingVAT = 0
            TorsatraPriceinUSD = 0
            TorsatraPriceinEURO = 0
            TorsatraPriceinGBP = 0
            DeliveryCost = 0
            TotalSeaFreightCost = 0
            AmountFreightTorsatra = 0
            AmountFreightFactory = 0
            TotalImportAirCost = 0
            TotalDeliveryCost = 0
            Supplierallowance1 = 0
            TotalPOCost1 = 0
            TotalCost = 0
            TorsatraInvValueinUSD = 0
            TotalPONCost = 0
            FactoryInvValueinGBP = 0
            TotalCustomClearance = 0
            TotalOtherCost = 0
            ModeOfShipments = ""

            ' MaxCols is cut back to COLIncoTerms, so the total-row tag scans below reach only
            ' columns up to IncoTerms.
            GridMerchandiserOrderSummay15A.MaxCols = COLIncoTerms
            ' The outer loop walks table 2 with one pass per customer. Each pass writes that
            ' customer's detail rows and then one buyer total row.
            For cntActivityCode = 0 To ds.Tables(2).Rows.Count - 1

                ' Quotes in customer names are doubled because DataTable.Select takes a filter
                ' expression, where a single quote would end the string literal.
                grs1 = ds.Tables(1).Select("Customer= '" & ds.Tables(2).Rows(cntActivityCode).Item("Customer").ToString.Replace("'", "''") & "' ")
                ' Every order in table 0 is tried for every customer. The filter on table 1 thus
                ' runs once per order and customer pair, and a pair with no detail rows writes
                ' nothing.
                For cnt = 0 To ds.Tables(0).Rows.Count - 1

                    With GridMerchandiserOrderSummay15A
                        Application.DoEvents()
                        LblMessage.Visible = True
                        ' cnt starts at 0, so with 40 orders the label counts from 0 of 40 to 39
                        ' of 40. The count restarts for every customer in table 2.
                        LblMessage.Text = "Loading Data " & cnt.ToString & " of " & ds.Tables(0).Rows.Count.ToString & vbCrLf & "       Please Wait..."

                        ' Rows come out customer by customer from table 2 and, within a customer,
                        ' in the order of table 0. Table 1 holds the detail rows for each order
                        ' and customer pair.
                        grs = ds.Tables(1).Select("OrderId= '" & ds.Tables(0).Rows(cnt).Item("OrderId") & "' and Customer= '" & ds.Tables(2).Rows(cntActivityCode).Item("Customer").ToString.Replace("'", "''") & "' ")
                        If grs.Length > 0 Then
                            tstatus = True
                            ' Each matched detail row becomes one grid row, in the order table 1
                            ' holds them.
                            For rcnt = 0 To grs.Length - 1
                                With GridMerchandiserOrderSummay15A
                                    ' Raising MaxRows by one adds an empty row at the bottom, and
                                    ' every cell write below targets that new last row.
                                    .MaxRows = .MaxRows + 1

                                    ' Spread writes go to the cell selected by Row and Col, so Row
                                    ' and Col must be set before Text, CellType or alignment.
                                    ' CellType 5 makes the cell static text, and TypeHAlign 1
                                    ' aligns it right.
                                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                                    GridMerchandiserOrderSummay15A.Col = 1
                                    ' Trim needs a string, so a DBNull in any column read through
                                    ' Trim fails to convert. The load then stops in the Catch
                                    ' block, keeping the rows written so far.
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("Factory"))
                                    GridMerchandiserOrderSummay15A.CellType = 5

                                    GridMerchandiserOrderSummay15A.Col = 2
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("Customer"))
                                    GridMerchandiserOrderSummay15A.CellType = 5

                                    ' The buyer total row prints CustomerFldContent, which keeps
                                    ' the customer of the last detail row written. A customer from
                                    ' table 2 with no detail rows gets a total row labelled with
                                    ' the previous customer's name, or an empty name if it is the
                                    ' first.
                                    CustomerFldContent = Trim(grs(rcnt).Item("Customer"))

                                    GridMerchandiserOrderSummay15A.Col = 3
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("StyleNo"))
                                    Style = Trim(grs(rcnt).Item("StyleNo"))
                                    GridMerchandiserOrderSummay15A.CellType = 5

                                    If Style.Length > 0 Then
                                        If Trim(Style) = Trim(grs(rcnt).Item("StyleNo")) = False Then
                                            GridMerchandiserOrderSummay15A.Col = 3

                                            GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("StyleNo"))
                                            Style = Trim(grs(rcnt).Item("StyleNo"))

                                            GridMerchandiserOrderSummay15A.CellType = 5

                                        End If
                                    End If
                                    GridMerchandiserOrderSummay15A.Col = 4
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("ArtNo"))
                                    GridMerchandiserOrderSummay15A.CellType = 5


                                    GridMerchandiserOrderSummay15A.Col = 5
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("OrderNo"))
                                    ' OrderId and ColorId stay set until the next detail row
                                    ' replaces them. The cost scans below run after this grid
                                    ' block and use them.
                                    OrderId = Trim(grs(rcnt).Item("OrderId"))
                                    ColorId = Trim(grs(rcnt).Item("ColorId"))
                                    GridMerchandiserOrderSummay15A.CellType = 5

                                    GridMerchandiserOrderSummay15A.Col = 6
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("DescriptionofGoods"))
                                    GridMerchandiserOrderSummay15A.CellType = 5


                                    GridMerchandiserOrderSummay15A.Col = 7
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("FabricsComposition"))
                                    GridMerchandiserOrderSummay15A.CellType = 5


                                    ' The Color column is filled either way and only hidden when
                                    ' the report is not colour-wise; "Y" in @WithColour asks the
                                    ' procedure for colour-wise rows.
                                    If ChkColorWise.Checked = True Then
                                        GridMerchandiserOrderSummay15A.Col = 8
                                        GridMerchandiserOrderSummay15A.ColHidden = False
                                        GridMerchandiserOrderSummay15A.Col = 8
                                        GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("Color"))
                                        GridMerchandiserOrderSummay15A.CellType = 5
                                    Else
                                        GridMerchandiserOrderSummay15A.Col = 8
                                        GridMerchandiserOrderSummay15A.ColHidden = True
                                        GridMerchandiserOrderSummay15A.Col = 8
                                        GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("Color"))
                                        GridMerchandiserOrderSummay15A.CellType = 5
                                    End If
                                    GridMerchandiserOrderSummay15A.Col = 9
                                    ' The ship date and the two date columns after it are written
                                    ' as the text the XML conversion produced, with no date
                                    ' formatting applied here.
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("ShipDt"))
                                    GridMerchandiserOrderSummay15A.CellType = 5

                                    GridMerchandiserOrderSummay15A.Col = COLMONTHOFBUYERSHIPMENT
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("MonthofBuyerShipment"))
                                    GridMerchandiserOrderSummay15A.CellType = 5

                                    GridMerchandiserOrderSummay15A.Col = COLFactoryDeliveryDate
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("FactoryDeliveryDate"))
                                    GridMerchandiserOrderSummay15A.CellType = 5

                                    GridMerchandiserOrderSummay15A.Col = COLOrderQty
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("OrderQty"))
                                    ' The quantity is read back from the cell text with Val. The
                                    ' selling value and PO cost of this row are both multiplied by
                                    ' this number.
                                    OrderQty = Val(GridMerchandiserOrderSummay15A.Text)

                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                                    ' The column width is set to the same 13.0 on every detail
                                    ' row, so later settings repeat the first one.
                                    GridMerchandiserOrderSummay15A.ColWidth(COLOrderQty) = 13.0
                                    ' Each amount is added at three levels. GrandTotalFld covers
                                    ' the whole report. SubTotalFld fields without Tot cover the
                                    ' current order and are cleared after its rows.
                                    ' SubTotalFld.Tot fields cover the current buyer and are
                                    ' cleared after the buyer total row.
                                    GrandTotalFld.OrderQty = GrandTotalFld.OrderQty + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.OrderQty = SubTotalFld.OrderQty + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotOrderQty = SubTotalFld.TotOrderQty + Val(GridMerchandiserOrderSummay15A.Text)

                                    GridMerchandiserOrderSummay15A.Col = COLShippedQty
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("ShipQty"))
                                    ShippedQty = Val(GridMerchandiserOrderSummay15A.Text)

                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                                    GridMerchandiserOrderSummay15A.ColWidth(COLShippedQty) = 13.0
                                    ' Shipped quantity is added at the same three levels as order
                                    ' quantity, from the cell text just written.
                                    GrandTotalFld.ShippedQty = GrandTotalFld.ShippedQty + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.ShippedQty = SubTotalFld.ShippedQty + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotShippedQty = SubTotalFld.TotShippedQty + Val(GridMerchandiserOrderSummay15A.Text)

                                    GridMerchandiserOrderSummay15A.Col = COLBalanceQty
                                    ' Balance quantity is shown as it comes. It enters no order,
                                    ' buyer or grand total, and the total rows leave its column
                                    ' empty.
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("BalanceQty"))

                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                                    GridMerchandiserOrderSummay15A.ColWidth(COLBalanceQty) = 13.0

                                    GridMerchandiserOrderSummay15A.Col = COLINVPRICEINGBP
                                    ' Factory prices are shown with two decimals, while the buyer
                                    ' price columns below are written unformatted.
                                    GridMerchandiserOrderSummay15A.Text = Val(grs(rcnt).Item("FactoryPriceinGBP")).ToString("F2")
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                                    GridMerchandiserOrderSummay15A.ColWidth(COLINVPRICEINGBP) = 13.0

                                    ' Column 16 is addressed by number rather than by a named
                                    ' constant. It holds the factory EURO price, between the GBP
                                    ' and USD price columns.
                                    GridMerchandiserOrderSummay15A.Col = 16
                                    GridMerchandiserOrderSummay15A.Text = Val(grs(rcnt).Item("FactoryPriceinEURO")).ToString("F2")
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                                    GridMerchandiserOrderSummay15A.ColWidth(16) = 13.0

                                    GridMerchandiserOrderSummay15A.Col = COLINVPRICEINUSD
                                    GridMerchandiserOrderSummay15A.Text = Val(grs(rcnt).Item("FactoryPriceinUSD")).ToString("F2")
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                                    GridMerchandiserOrderSummay15A.ColWidth(COLINVPRICEINUSD) = 13.0

                                    GridMerchandiserOrderSummay15A.Col = COLINVPRICEINUSD
                                    ' FactoryPriceinUSD is the per-piece factory price that starts
                                    ' the cost sum below.
                                    FactoryPriceinUSD = Val(grs(rcnt).Item("FactoryPriceinUSD"))

                                    GridMerchandiserOrderSummay15A.Col = COLPADMAINVPRICEINGBP
                                    ' Val returns a Double, and assigning it to Text uses its
                                    ' default string form. These buyer prices therefore show as
                                    ' many decimals as the value has, and none for whole numbers.
                                    GridMerchandiserOrderSummay15A.Text = Val(grs(rcnt).Item("BuyerPriceinGBP"))
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1

                                    GridMerchandiserOrderSummay15A.Col = COLPADMAINVPRICEINEURO
                                    GridMerchandiserOrderSummay15A.Text = Val(grs(rcnt).Item("BuyerPriceinEURO"))
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1

                                    GridMerchandiserOrderSummay15A.Col = COLPADMAINVPRICEINUSD
                                    GridMerchandiserOrderSummay15A.Text = Val(grs(rcnt).Item("BuyerPriceinUSD"))
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1

                                    'Invoice Value
                                    GridMerchandiserOrderSummay15A.Col = COLINVVALUEINGBP
                                    ' Factory invoice values arrive from the procedure as totals
                                    ' and are written and summed as they are. The buyer-side value
                                    ' columns further down are instead computed here as a
                                    ' per-piece value times OrderQty.
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("TotalFactoryInvValueinTotalGBP"))
                                    GrandTotalFld.InvoiceValueInGBP = GrandTotalFld.InvoiceValueInGBP + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.InvoiceValueInGBP = SubTotalFld.InvoiceValueInGBP + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotInvoiceValueInGBP = SubTotalFld.TotInvoiceValueInGBP + Val(GridMerchandiserOrderSummay15A.Text)
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                                    GridMerchandiserOrderSummay15A.ColWidth(COLINVVALUEINGBP) = 13.0

                                    GridMerchandiserOrderSummay15A.Col = COLINVVALUEINEURO
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("TotalFactoryInvValueinTotalEURO"))
                                    GrandTotalFld.InvoiceValueInEuro = GrandTotalFld.InvoiceValueInEuro + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.InvoiceValueInEuro = SubTotalFld.InvoiceValueInEuro + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotInvoiceValueInEuro = SubTotalFld.TotInvoiceValueInEuro + Val(GridMerchandiserOrderSummay15A.Text)
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                                    GridMerchandiserOrderSummay15A.ColWidth(COLINVVALUEINEURO) = 13.0

                                    GridMerchandiserOrderSummay15A.Col = COLINVVALUEINUSD
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("TotalFactoryInvValueinTotalUSD"))
                                    GrandTotalFld.InvoiceValueInUSD = GrandTotalFld.InvoiceValueInUSD + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.InvoiceValueInUSD = SubTotalFld.InvoiceValueInUSD + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotInvoiceValueInUSD = SubTotalFld.TotInvoiceValueInUSD + Val(GridMerchandiserOrderSummay15A.Text)
                                    ' Supplierallowance1 carries the factory invoice value in USD
                                    ' into the PO cost sum further down.
                                    Supplierallowance1 = Val(GridMerchandiserOrderSummay15A.Text)

                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                                    GridMerchandiserOrderSummay15A.ColWidth(COLINVVALUEINUSD) = 13.0

                                    GridMerchandiserOrderSummay15A.Col = COLINVVALUEINUSD

                                    ' Supplierallowance and FactoryInvValueinUSD both take the
                                    ' same invoice total. FactoryInvValueinUSD feeds the row's
                                    ' purchase allowance sum below and is cleared after each
                                    ' order.
                                    Supplierallowance = Val(grs(rcnt).Item("TotalFactoryInvValueinTotalUSD"))
                                    FactoryInvValueinUSD = Val(Supplierallowance)

                                    ' TotalCost1 multiplies the invoice total column by the order
                                    ' quantity, both read straight from the data row. It is not
                                    ' written to the grid.
                                    TotalCost1 = Val(grs(rcnt).Item("TotalFactoryInvValueinTotalUSD")) * Val(grs(rcnt).Item("OrderQty"))

                                    GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINGBP
                                    ' Member access binds tighter than multiplication, so
                                    ' ToString("F2") formats only OrderQty and the product keeps
                                    ' full precision. The value is the per-piece GBP value times
                                    ' the ordered quantity, not the shipped quantity. For example,
                                    ' 4.50 × 1200 = 5400.
                                    GridMerchandiserOrderSummay15A.Text = Val(grs(rcnt).Item("TorsatraInvValueinGBP")) * Val(OrderQty).ToString("F2")
                                    ' The cell text is read back with Val, so the totals add
                                    ' exactly what the grid shows. For 4.50 and 1200, 5400 is
                                    ' added to the grand, per-order and per-buyer GBP totals.
                                    GrandTotalFld.TorsatraValueInGBP = GrandTotalFld.TorsatraValueInGBP + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TorsatraValueInGBP = SubTotalFld.TorsatraValueInGBP + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotTorsatraValueInGBP = SubTotalFld.TotTorsatraValueInGBP + Val(GridMerchandiserOrderSummay15A.Text)
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1

                                    ' TotalCost is assigned here and twice more below. Only the
                                    ' last assignment, in USD, reaches the profit and margin
                                    ' columns.
                                    TotalCost = Val(grs(rcnt).Item("TorsatraInvValueinGBP")) * Val(OrderQty).ToString("F2")

                                    GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINEURO
                                    ' The EURO value follows the same pattern as GBP: the
                                    ' per-piece EURO value times OrderQty, added at all three
                                    ' levels.
                                    GridMerchandiserOrderSummay15A.Text = Val(grs(rcnt).Item("TorsatraInvValueinEURO")) * Val(OrderQty).ToString("F2")
                                    GrandTotalFld.TorsatraValueInEuro = GrandTotalFld.TorsatraValueInEuro + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TorsatraValueInEuro = SubTotalFld.TorsatraValueInEuro + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotTorsatraValueInEuro = SubTotalFld.TotTorsatraValueInEuro + Val(GridMerchandiserOrderSummay15A.Text)
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1

                                    TotalCost = Val(grs(rcnt).Item("TorsatraInvValueinEURO")) * Val(OrderQty).ToString("F2")

                                    GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINUSD
                                    GridMerchandiserOrderSummay15A.Text = Val(grs(rcnt).Item("TorsatraInvValueinUSD")) * Val(OrderQty).ToString("F2")
                                    ' TotalPOCost1 takes the row's USD selling value from the cell
                                    ' just written.
                                    TotalPOCost1 = Val(GridMerchandiserOrderSummay15A.Text)
                                    GrandTotalFld.TorsatraValueInUSD = GrandTotalFld.TorsatraValueInUSD + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TorsatraValueInUSD = SubTotalFld.TorsatraValueInUSD + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotTorsatraValueInUSD = SubTotalFld.TotTorsatraValueInUSD + Val(GridMerchandiserOrderSummay15A.Text)
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1

                                    ' This USD value is the selling side of the row's profit:
                                    ' profit = this value − TotalPOCostValue. For example, 7.50 ×
                                    ' 1000 = 7500 against a cost of 6100 gives 1400.
                                    TotalCost = Val(grs(rcnt).Item("TorsatraInvValueinUSD")) * Val(OrderQty).ToString("F2")
                                    GridMerchandiserOrderSummay15A.Col = COLMODEOFSHIPMENT
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("ModeofShipment"))
                                    GridMerchandiserOrderSummay15A.CellType = 5


                                    GridMerchandiserOrderSummay15A.Col = COLIncoTerms
                                    ' The data column is read under the name IncoTrems, so the
                                    ' procedure's result must use that spelling.
                                    GridMerchandiserOrderSummay15A.Text = Trim(grs(rcnt).Item("IncoTrems"))
                                    GridMerchandiserOrderSummay15A.CellType = 5

                                End With
                                tstatus = False
                                ' These per-row sums are cleared before each detail row's cost
                                ' scan so that one row's cost lines do not add into the next.
                                AmountFreightTorsatra = 0
                                AirFreightCost = 0
                                ImportAirCost = 0
                                DeliveryCost = 0
                                SeaFreightCost = 0
                                CustomClearance = 0
                                OtherCost = 0
                                AmountFreightFactory = 0
                                TotalImportAirCost = 0
                                TotalDeliveryCost = 0
                                TotalSeaFreightCost = 0
                                TotalCustomClearance = 0
                                TotalOtherCost = 0
                                If ds.Tables.Count > 3 Then
                                    For rcnt3 = 0 To ds.Tables(3).Rows.Count - 1
                                        ' Cost lines match on both OrderId and ColorId, so a cost
                                        ' line counts only for rows with the same colour id. Table
                                        ' 3 is scanned in full for every detail row.
                                        If Trim(OrderId) = ds.Tables(3).Rows(rcnt3).Item("OrderId") And Trim(ColorId) = ds.Tables(3).Rows(rcnt3).Item("ColorId") Then

                                            ' ProcessType is compared as exact text. A value
                                            ' spelled differently in the data matches no branch,
                                            ' and its cost is not picked up.
                                            If ds.Tables(3).Rows(rcnt3).Item("ProcessType") = "Export Air Freight" Then
                                                ' Export air freight keeps the last matching line's
                                                ' rate and total. Its total goes to the air freight
                                                ' totals and to the row's purchase allowance sum,
                                                ' but not to the PO cost sum that feeds the
                                                ' TotalPOCost tag column.
                                                airamount1 = Val(ds.Tables(3).Rows(rcnt3).Item("PerPcsRate"))
                                                AirFrieghtCostFactory = Val(ds.Tables(3).Rows(rcnt3).Item("TotalAmount"))
                                                AirFreightCost = Val(AirFrieghtCostFactory)
                                            End If

                                            ' Import air freight, delivery, sea freight, customs
                                            ' and other charges add up across all matching lines
                                            ' into the Total* variables. Export air, printing,
                                            ' royalty, testing and debit note keep only the last
                                            ' matching line, and so does every per-piece rate.
                                            If ds.Tables(3).Rows(rcnt3).Item("ProcessType") = "Import Air Freight" Then
                                                ImpAccandImpairfreight = Val(ds.Tables(3).Rows(rcnt3).Item("PerPcsRate"))
                                                ' Import air keeps its rate from the last matching
                                                ' line but adds every line's total into
                                                ' TotalImportAirCost. With two lines of 120 and 180,
                                                ' the row's import air total is 300.
                                                AirFrieghtCostTorsatra = Val(ds.Tables(3).Rows(rcnt3).Item("TotalAmount"))
                                                ImportAirCost = Val(AirFrieghtCostTorsatra)

                                                TotalImportAirCost = TotalImportAirCost + ImportAirCost
                                            End If

                                            If ds.Tables(3).Rows(rcnt3).Item("ProcessType") = "Delivery Charges" Then
                                                ' Delivery works like import air: the last line's
                                                ' rate is shown and used in the per-piece cost,
                                                ' while all matching totals are summed into
                                                ' TotalDeliveryCost.
                                                deliveryamount1 = Val(ds.Tables(3).Rows(rcnt3).Item("PerPcsRate"))
                                                AmountInDeliveryCharge = Val(ds.Tables(3).Rows(rcnt3).Item("TotalAmount"))
                                                DeliveryCost = Val(AmountInDeliveryCharge)
                                                TotalDeliveryCost = TotalDeliveryCost + DeliveryCost

                                            End If
                                            If ds.Tables(3).Rows(rcnt3).Item("ProcessType") = "Sea Freight" Then
                                                ' Sea freight follows the same rule. The per-piece
                                                ' rate comes from the last matching line, and
                                                ' TotalSeaFreightCost sums every matching line's
                                                ' amount for the row.
                                                seaamount1 = Val(ds.Tables(3).Rows(rcnt3).Item("PerPcsRate"))
                                                SeaFreightAmount = Val(ds.Tables(3).Rows(rcnt3).Item("TotalAmount"))
                                                SeaFreightCost = Val(SeaFreightAmount)
                                                TotalSeaFreightCost = TotalSeaFreightCost + SeaFreightCost

                                            End If

                                            If ds.Tables(3).Rows(rcnt3).Item("ProcessType") = "Custom CLR" Then
                                                ' Custom CLR lines supply the customs rate column
                                                ' and add their totals into TotalCustomClearance,
                                                ' which enters the PO cost sum and the
                                                ' freight-and-delivery tag column.
                                                customclrance1 = Val(ds.Tables(3).Rows(rcnt3).Item("PerPcsRate"))
                                                CustomClearanceCost = Val(ds.Tables(3).Rows(rcnt3).Item("TotalAmount"))
                                                CustomClearance = Val(CustomClearanceCost)
                                                TotalCustomClearance = TotalCustomClearance + CustomClearance

                                            End If
                                            If ds.Tables(3).Rows(rcnt3).Item("ProcessType") = "Others" Then
                                                ' Others lines supply the rate shown in the Fit,
                                                ' Photoshot and Oekotek or Others column. Their
                                                ' totals are added into TotalOtherCost.
                                                Testingandotherc = Val(ds.Tables(3).Rows(rcnt3).Item("PerPcsRate"))
                                                OtherChargesAmount = Val(ds.Tables(3).Rows(rcnt3).Item("TotalAmount"))
                                                OtherCost = Val(OtherChargesAmount)
                                                TotalOtherCost = TotalOtherCost + OtherCost
                                            End If
                                            If ds.Tables(3).Rows(rcnt3).Item("ProcessType") = "Factory" Then
                                            End If

                                            If ds.Tables(3).Rows(rcnt3).Item("ProcessType") = "Printing" Then
                                                ' The printing rate goes to its column and into the
                                                ' per-piece cost. Its total, PrintCost, enters the
                                                ' purchase allowance sum and is taken out again in
                                                ' the difference computed after it.
                                                printtotal = Val(ds.Tables(3).Rows(rcnt3).Item("PerPcsRate"))
                                                printcost1 = Val(ds.Tables(3).Rows(rcnt3).Item("TotalAmount"))
                                                PrintCost = Val(printcost1)

                                            End If
                                            If ds.Tables(3).Rows(rcnt3).Item("ProcessType") = "Royalty" Then
                                                royalty = Val(ds.Tables(3).Rows(rcnt3).Item("PerPcsRate"))
                                                ' The royalty total is held in TotalPrintCost and
                                                ' TotalPrintCost1. TotalPrintCost1 feeds the row's
                                                ' purchase allowance sum and is cleared after each
                                                ' order.
                                                TotalPrintCost = Val(ds.Tables(3).Rows(rcnt3).Item("TotalAmount"))
                                                TotalPrintCost1 = Val(TotalPrintCost)
                                            End If
                                            If ds.Tables(3).Rows(rcnt3).Item("ProcessType") = "Testing" Then
                                                ' The testing rate fills the Testing per piece
                                                ' column, separate from the Others rate. Its total,
                                                ' TestingCost, enters only the purchase allowance
                                                ' sum.
                                                Testingandotherc1 = Val(ds.Tables(3).Rows(rcnt3).Item("PerPcsRate"))
                                                TestingAmount = Val(ds.Tables(3).Rows(rcnt3).Item("TotalAmount"))
                                                TestingCost = Val(TestingAmount)

                                            End If

                                            If ds.Tables(3).Rows(rcnt3).Item("ProcessType") = "Debit Note" Then
                                                ' The debit note rate is added into the per-piece
                                                ' cost like any other charge. A negative rate in the
                                                ' data therefore lowers the cost per piece and
                                                ' raises the row's profit.
                                                DNAdjust = Val(ds.Tables(3).Rows(rcnt3).Item("PerPcsRate"))
                                                DebitNoteAmount = Val(ds.Tables(3).Rows(rcnt3).Item("TotalAmount"))
                                                DebitNoteCost = Val(DebitNoteAmount)
                                            End If
                                        End If
                                    Next
                                End If
                                If ds.Tables.Count > 4 Then
                                    For rcnt4 = 0 To ds.Tables(4).Rows.Count - 1
                                        If Trim(OrderId) = ds.Tables(4).Rows(rcnt4).Item("OrderId") And Trim(ColorId) = ds.Tables(4).Rows(rcnt4).Item("ColorId") Then
                                            ' TrimType must match this text exactly, spelling
                                            ' included, or the accessory rate for the row is not
                                            ' picked up.
                                            If ds.Tables(4).Rows(rcnt4).Item("TrimType") = "Acessories" Then
                                                ' Accessories come from table 4, which uses TrimType
                                                ' where table 3 uses ProcessType. The rate shares
                                                ' one column with the import air rate, and the total
                                                ' feeds the row's purchase allowance sum.
                                                AccessoriesPerPc = Val(ds.Tables(4).Rows(rcnt4).Item("PerPcsRate"))
                                                TestingDNandairfreightandothercharges = Val(ds.Tables(4).Rows(rcnt4).Item("TotalAmount"))
                                                POCostExcludingPrintandFactoryInvoicedPrice = Val(TestingDNandairfreightandothercharges)
                                            End If
                                        End If
                                    Next
                                End If
                                With GridMerchandiserOrderSummay15A
                                    ' These per-piece columns show the rates picked up from tables
                                    ' 3 and 4 for the row, to two decimals.
                                    .Col = COLPrintngPriceperPc
                                    ' Val on a Decimal gives a Double, which ToString("F2") rounds
                                    ' to two decimals for display only. The unrounded rates are
                                    ' what enter the cost sum below.
                                    .Text = Val(printtotal).ToString("F2")
                                    .CellType = 5
                                    .TypeHAlign = 1

                                    .Col = COLTestingperPc
                                    .Text = Val(Testingandotherc1).ToString("F2")
                                    .CellType = 5
                                    .TypeHAlign = 1

                                    .Col = COLFitPhotoshotandOekotekOROthersperPc
                                    .Text = Val(Testingandotherc).ToString("F2")
                                    .CellType = 5
                                    .TypeHAlign = 1

                                    .Col = COLSeaFreightperPc
                                    .Text = Val(seaamount1).ToString("F2")
                                    .CellType = 5
                                    .TypeHAlign = 1

                                    .Col = COLExportAirFreightperPc
                                    .Text = Val(airamount1).ToString("F2")
                                    .CellType = 5
                                    .TypeHAlign = 1

                                    .Col = COLRoadTransportORDeliveryChargeperPc
                                    .Text = Val(deliveryamount1).ToString("F2")
                                    .CellType = 5
                                    .TypeHAlign = 1

                                    .Col = COLCustomCLRperPc
                                    .Text = Val(customclrance1).ToString("F2")
                                    .CellType = 5
                                    .TypeHAlign = 1

                                    .Col = COLDNAdjustmentORDebitNoteperPc
                                    .Text = Val(DNAdjust).ToString("F2")
                                    .CellType = 5
                                    .TypeHAlign = 1

                                    .Col = COLImpAccandImpairfreightperPc
                                    ' Accessories and import air freight share this column, so the
                                    ' figure shown is their per-piece sum.
                                    .Text = Val(AccessoriesPerPc + ImpAccandImpairfreight).ToString("F2")
                                    .CellType = 5
                                    .TypeHAlign = 1

                                    .Col = COLRoyaltyperPc
                                    .Text = Val(royalty).ToString("F2")
                                    .CellType = 5
                                    .TypeHAlign = 1

                                    ' Cost per piece in USD is the factory price plus every
                                    ' per-piece rate read from tables 3 and 4. For example,
                                    ' factory 5.00 + printing 0.40 + sea 0.25 + customs 0.10 +
                                    ' accessories 0.35 = 6.10, with the other rates at zero.
                                    TotalPOCostExcludingPrintandFactoryInvoicedPriceonTorsatraValue = DNAdjust + airamount1 + ImpAccandImpairfreight + deliveryamount1 + seaamount1 + customclrance1 + Testingandotherc + FactoryPriceinUSD + AccessoriesPerPc + printtotal + royalty + Testingandotherc1
                                    ' The value on this line is the per-piece cost without the
                                    ' factory price and printing. With the 6.10 example, 6.10 −
                                    ' (5.00 + 0.40) = 0.70.
                                    VatonTorsatraValue = TotalPOCostExcludingPrintandFactoryInvoicedPriceonTorsatraValue - (FactoryPriceinUSD + printtotal)

                                    TotalPOCostwithallcost = TotalPOCostExcludingPrintandFactoryInvoicedPriceonTorsatraValue

                                    .Col = COLTotalPOCostPerPCwithallcost
                                    .Text = Val(TotalPOCostwithallcost).ToString("F2")
                                    .CellType = 5
                                    .TypeHAlign = 1

                                    ' The purchase allowance adds the TotalAmount values of the
                                    ' row's cost lines to the factory invoice total in USD. For
                                    ' example, 5000 + 300 + 250 + 100 + 80 = 5730, with the other
                                    ' amounts at zero.
                                    TotalPurchaseAllowance = DebitNoteCost + AirFreightCost + ImportAirCost + DeliveryCost + SeaFreightCost + CustomClearance + OtherCost + FactoryInvValueinUSD + POCostExcludingPrintandFactoryInvoicedPrice + PrintCost + TotalPrintCost1 + TestingCost
                                    ' This difference removes the factory invoice total and the
                                    ' printing total again, leaving only the other charges. In
                                    ' that example, with printing at zero, it is 5730 − 5000 =
                                    ' 730.
                                    DiscountonTorsatraValue = TotalPurchaseAllowance - (FactoryInvValueinUSD + PrintCost)

                                    ' The per-piece cost is multiplied by OrderQty, the same
                                    ' quantity used for the selling value, so both sides of the
                                    ' profit cover the same pieces: 6.10 × 1000 = 6100.
                                    TotalPOCostValue = Val(TotalPOCostwithallcost * OrderQty)
                                    .Col = COLTotalPOCostwithallcost
                                    .Text = Val(TotalPOCostValue).ToString("F2")
                                    ' The three PO cost totals add the formatted cell text,
                                    ' rounded to two decimals, so the totals match the displayed
                                    ' figures.
                                    GrandTotalFld.TotalPOCostwithallcost = GrandTotalFld.TotalPOCostwithallcost + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotalPOCostwithallcost = SubTotalFld.TotalPOCostwithallcost + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotTotalPOCostwithallcost = SubTotalFld.TotTotalPOCostwithallcost + Val(GridMerchandiserOrderSummay15A.Text)
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1

                                    .Col = COLTotalProfit
                                    ' At this point TotalCost holds the row's USD selling value,
                                    ' so profit is selling value minus total PO cost.
                                    .Text = Val(TotalCost - TotalPOCostValue).ToString("F2")
                                    GrandTotalFld.TotalProfitincludingVAT = GrandTotalFld.TotalProfitincludingVAT + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotalProfitincludingVAT = SubTotalFld.TotalProfitincludingVAT + Val(GridMerchandiserOrderSummay15A.Text)
                                    SubTotalFld.TotTotalProfitincludingVAT = SubTotalFld.TotTotalProfitincludingVAT + Val(GridMerchandiserOrderSummay15A.Text)
                                    ' The unrounded Decimal difference is kept here. It decides
                                    ' which branch of the margin test below runs.
                                    TotalProfitincludingVAT = Val(TotalCost - TotalPOCostValue)
                                    GridMerchandiserOrderSummay15A.CellType = 5
                                    GridMerchandiserOrderSummay15A.TypeHAlign = 1


                                    .Col = COLProfitMargin
                                    ' Only a positive profit gets a margin; a loss or break-even
                                    ' shows 0.00 %. Margin = profit / selling value × 100, so 1400
                                    ' / 7500 × 100 = 18.67 %.
                                    If TotalProfitincludingVAT > 0 Then
                                        .Text = Val(TotalProfitincludingVAT / TotalCost * 100).ToString("F2") & " %"
                                    Else
                                        .Text = Val(0).ToString("F2") & " %"
                                    End If

                                    .CellType = 5
                                    .TypeHAlign = 1
                                End With

                                ' Row costs are added to the grand total, the buyer totals in
                                ' SubTotalFld, and the Buyer fields of GrandTotalFld, which the
                                ' buyer total row reads.
                                GrandTotalFld.AirFrieghtCost = GrandTotalFld.AirFrieghtCost + AirFreightCost
                                ' Each cost type is added both to the grand field and to the
                                ' SubTotalFld Tot field. These Tot cost fields are cleared after
                                ' each order, so they never span more than one order.
                                SubTotalFld.TotAirFrieghtCost = SubTotalFld.TotAirFrieghtCost + AirFreightCost

                                GrandTotalFld.ImportAirFrieghtCost = GrandTotalFld.ImportAirFrieghtCost + ImportAirCost
                                SubTotalFld.TotImportAirFrieghtCost = SubTotalFld.TotImportAirFrieghtCost + ImportAirCost

                                GrandTotalFld.DeliveryFrieghtCost = GrandTotalFld.DeliveryFrieghtCost + DeliveryCost
                                SubTotalFld.TotDeliveryFrieghtCost = SubTotalFld.TotDeliveryFrieghtCost + DeliveryCost

                                GrandTotalFld.SeeFrightCost = GrandTotalFld.SeeFrightCost + SeaFreightCost
                                SubTotalFld.TotSeeFrightCost = SubTotalFld.TotSeeFrightCost + SeaFreightCost

                                GrandTotalFld.CustomClearance = GrandTotalFld.CustomClearance + CustomClearance
                                SubTotalFld.TotCustomClearance = SubTotalFld.TotCustomClearance + CustomClearance

                                ' Other charges are added to the same two levels as the freight
                                ' costs above, and the Buyer copy follows below.
                                SubTotalFld.TotOtherCost = SubTotalFld.TotOtherCost + OtherCost
                                GrandTotalFld.OtherCost = GrandTotalFld.OtherCost + OtherCost

                                '---------------- buyer ------------
                                GrandTotalFld.BuyerCustomClearance = GrandTotalFld.BuyerCustomClearance + CustomClearance
                                GrandTotalFld.BuyerOtherCost = GrandTotalFld.BuyerOtherCost + OtherCost
                                GrandTotalFld.BuyerAirFrieghtCost = GrandTotalFld.BuyerAirFrieghtCost + AirFreightCost
                                GrandTotalFld.BuyerImportAirFrieghtCost = GrandTotalFld.BuyerImportAirFrieghtCost + ImportAirCost
                                GrandTotalFld.BuyerDeliveryFrieghtCost = GrandTotalFld.BuyerDeliveryFrieghtCost + DeliveryCost
                                GrandTotalFld.BuyerSeeFrightCost = GrandTotalFld.BuyerSeeFrightCost + SeaFreightCost

                                ' The two freight amounts added here are zeroed before each detail
                                ' row's scan. They feed the two air freight tag columns on the
                                ' buyer and grand total rows.
                                GrandTotalFld.BuyerAirFrieghtCostTorsatra = GrandTotalFld.BuyerAirFrieghtCostTorsatra + AmountFreightTorsatra
                                SubTotalFld.TotAirFrieghtCostTorsatra = SubTotalFld.TotAirFrieghtCostTorsatra + AmountFreightTorsatra

                                GrandTotalFld.AirFrieghtCostTorsatra = GrandTotalFld.AirFrieghtCostTorsatra + AmountFreightTorsatra
                                GrandTotalFld.BuyerAirFrieghtCostFactory = GrandTotalFld.BuyerAirFrieghtCostFactory + AmountFreightFactory
                                SubTotalFld.TotAirFrieghtCostFactory = SubTotalFld.TotAirFrieghtCostFactory + AmountFreightFactory

                                GrandTotalFld.AirFrieghtCostFactory = GrandTotalFld.AirFrieghtCostFactory + AmountFreightFactory

                                ' The row's PO cost is the factory invoice value in USD plus
                                ' freight, delivery, customs and other charges. For example, 5000
                                ' + 300 import air + 250 sea + 100 delivery + 80 customs + 20
                                ' other = 5750. The same sum feeds the grand, per-order and
                                ' per-buyer totals, so all three lines must change together.
                                GrandTotalFld.POCost = GrandTotalFld.POCost + CDec(Val(AmountFreightTorsatra) + Val(TotalImportAirCost) + Val(TotalSeaFreightCost) + Val(TotalDeliveryCost) + Val(Supplierallowance1) + Val(TotalCustomClearance) + Val(TotalOtherCost))
                                ' TotPOCost is cleared after each order, so it holds the order's
                                ' PO cost for the profit step after this loop. TotBuyerPOCost gets
                                ' the same amount but is cleared only after the buyer row.
                                SubTotalFld.TotPOCost = SubTotalFld.TotPOCost + CDec(Val(AmountFreightTorsatra) + Val(TotalImportAirCost) + Val(TotalSeaFreightCost) + Val(TotalDeliveryCost) + Val(Supplierallowance1) + Val(TotalCustomClearance) + Val(TotalOtherCost))

                                SubTotalFld.TotBuyerPOCost = SubTotalFld.TotBuyerPOCost + CDec(Val(AmountFreightTorsatra) + Val(TotalImportAirCost) + Val(TotalSeaFreightCost) + Val(TotalDeliveryCost) + Val(Supplierallowance1) + Val(TotalCustomClearance) + Val(TotalOtherCost))

                            Next

                            ' This runs once per order, after all of its detail rows: the order's
                            ' USD selling value minus its PO cost. Both per-order sums are cleared
                            ' just below, so these three lines must stay before the resets.
                            GrandTotalFld.ActualProfit = GrandTotalFld.ActualProfit + (SubTotalFld.TorsatraValueInUSD - SubTotalFld.TotPOCost)
                            SubTotalFld.TotActualProfit = SubTotalFld.TotActualProfit + (SubTotalFld.TorsatraValueInUSD - SubTotalFld.TotPOCost)
                            ' TotActualProfit is zeroed after every order, so adding it here adds
                            ' only this order's profit to the buyer figure.
                            SubTotalFld.TotBuyerActualProfit = SubTotalFld.TotBuyerActualProfit + SubTotalFld.TotActualProfit


                            ' Per-order sums and per-piece rates are cleared once all rows of an
                            ' order are written.
                            SubTotalFld.ShippedQty = 0
                            SubTotalFld.OrderQty = 0
                            SubTotalFld.InvoiceValueInEuro = 0
                            SubTotalFld.InvoiceValueInGBP = 0
                            SubTotalFld.InvoiceValueInUSD = 0

                            SubTotalFld.TorsatraValueInEuro = 0
                            SubTotalFld.TorsatraValueInGBP = 0
                            SubTotalFld.TorsatraValueInUSD = 0
                            SubTotalFld.TotPOCost = 0
                            SubTotalFld.TotSeeFrightCost = 0
                            SubTotalFld.TotAirFrieghtCost = 0
                            SubTotalFld.TotImportAirFrieghtCost = 0
                            SubTotalFld.TotDeliveryFrieghtCost = 0
                            SubTotalFld.TotSupplierTotal = 0
                            SubTotalFld.TotSupplierTotal = 0
                            SubTotalFld.TotActualProfit = 0
                            SubTotalFld.TotCustomClearance = 0
                            SubTotalFld.TotOtherCost = 0

                            SubTotalFld.TotAirFrieghtCostTorsatra = 0
                            SubTotalFld.TotAirFrieghtCostFactory = 0

                            ' These cost totals are cleared once the order's rows are written. The
                            ' same values are cleared again after the order loop body, whether or
                            ' not the order had rows.
                            AirFreightCost = 0
                            ImportAirCost = 0
                            SeaFreightCost = 0
                            DeliveryCost = 0
                            CustomClearance = 0
                            OtherCost = 0
                            ' Per-piece rates are cleared here, once per order. A rate can
                            ' therefore carry from one detail row to the next within an order, but
                            ' never into the next order.
                            Testingandotherc = 0
                            Testingandotherc1 = 0
                            printtotal = 0
                            seaamount1 = 0
                            deliveryamount1 = 0
                            customclrance1 = 0
                            airamount1 = 0
                            royalty = 0
                            AccessoriesPerPc = 0
                            ImpAccandImpairfreight = 0
                            DNAdjust = 0

                            ' These Total* fields of SubTotalFld are not added to in this method.
                            ' They are zeroed together with the per-order sums.
                            SubTotalFld.TotalPrintCost = 0
                            SubTotalFld.TotalCustomCLRCost = 0
                            SubTotalFld.TotalImpAccesoriesandImpairfreight = 0
                            SubTotalFld.TotalTestingDNandAirfreightandOthercharges = 0
                            SubTotalFld.TotalSeafreightanddelcharges = 0
                            SubTotalFld.TotalRoyalty = 0
                            SubTotalFld.TotalPOCostExcludingPrintandFactoryInvoicedPrice = 0
                            SubTotalFld.TotalPOCostwithallcost = 0
                            SubTotalFld.TotalVatonTorsatraValue = 0
                            SubTotalFld.TotalPurchaseAllowance = 0
                            SubTotalFld.DiscountonTorsatraValue = 0
                            SubTotalFld.TotalTorsatraValueinUSDincludingVATdeductingothercost = 0
                            SubTotalFld.TotalTorsatraValueinUSDexludingVATandothercost = 0
                            SubTotalFld.TotalProfitincludingVAT = 0
                            SubTotalFld.TotalProfitexcludingVAT = 0
                        End If

                    End With

                    ' These costs are cleared after every order from table 0, including orders
                    ' with no rows for this customer, so an order's cost does not carry into the
                    ' next one.
                    DebitNoteCost = 0
                    ' FactoryInvValueinUSD and the printing, royalty and testing totals clear here
                    ' too. The next order's purchase allowance therefore starts only from its own
                    ' lines.
                    AirFreightCost = 0
                    ImportAirCost = 0
                    DeliveryCost = 0
                    SeaFreightCost = 0
                    CustomClearance = 0
                    TotalPOCost = 0
                    OtherCost = 0
                    FactoryInvValueinUSD = 0
                    POCostExcludingPrintandFactoryInvoicedPrice = 0
                    PrintCost = 0
                    TotalPrintCost1 = 0
                    TestingCost = 0
                Next

                ' The label is hidden after each customer's orders and shown again by the next
                ' customer's first order. It stays hidden only after the last customer.
                LblMessage.Text = ""
                LblMessage.Visible = False
                ' One buyer total row is appended for each customer in table 2, after all of that
                ' customer's orders.
                With GridMerchandiserOrderSummay15A
                    ' The buyer row is added even when the customer produced no detail rows. Its
                    ' totals are then zero, because every buyer-level sum was cleared after the
                    ' previous buyer row.
                    .MaxRows = .MaxRows + 1

                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = 2
                    GridMerchandiserOrderSummay15A.Text = CustomerFldContent
                    GridMerchandiserOrderSummay15A.TypeHAlign = 0
                    GridMerchandiserOrderSummay15A.FontBold = True

                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = 9
                    ' Column 9 holds the ship date on detail rows and carries the row label on
                    ' total rows.
                    GridMerchandiserOrderSummay15A.Text = "Buyer Total"
                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                    GridMerchandiserOrderSummay15A.FontBold = True

                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = COLShippedQty
                    ' Quantity totals are written as plain Decimal text with no format, while the
                    ' money totals use "#0.00".
                    GridMerchandiserOrderSummay15A.Text = SubTotalFld.TotShippedQty
                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                    GridMerchandiserOrderSummay15A.FontBold = True


                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = COLOrderQty
                    GridMerchandiserOrderSummay15A.Text = SubTotalFld.TotOrderQty
                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                    GridMerchandiserOrderSummay15A.FontBold = True

                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = COLINVVALUEINEURO
                    ' VB.Format with "#0.00" gives at least one integer digit, two decimals and no
                    ' thousands separator. 0 becomes 0.00 and 1234.5 becomes 1234.50.
                    GridMerchandiserOrderSummay15A.Text = VB.Format(SubTotalFld.TotInvoiceValueInEuro, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                    GridMerchandiserOrderSummay15A.FontBold = True

                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = COLINVVALUEINUSD
                    GridMerchandiserOrderSummay15A.Text = VB.Format(SubTotalFld.TotInvoiceValueInUSD, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                    GridMerchandiserOrderSummay15A.FontBold = True

                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = COLINVVALUEINGBP
                    GridMerchandiserOrderSummay15A.Text = VB.Format(SubTotalFld.TotInvoiceValueInGBP, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                    GridMerchandiserOrderSummay15A.FontBold = True


                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINEURO
                    GridMerchandiserOrderSummay15A.Text = VB.Format(SubTotalFld.TotTorsatraValueInEuro, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                    GridMerchandiserOrderSummay15A.FontBold = True

                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINUSD
                    GridMerchandiserOrderSummay15A.Text = VB.Format(SubTotalFld.TotTorsatraValueInUSD, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                    GridMerchandiserOrderSummay15A.FontBold = True


                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINGBP
                    GridMerchandiserOrderSummay15A.Text = VB.Format(SubTotalFld.TotTorsatraValueInGBP, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                    GridMerchandiserOrderSummay15A.FontBold = True

                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = COLTotalPOCostwithallcost
                    ' This is the buyer's sum of per-piece cost times OrderQty, row by row. The
                    ' TotalPOCost tag column below shows a different sum built from cost line
                    ' totals.
                    GridMerchandiserOrderSummay15A.Text = VB.Format(SubTotalFld.TotTotalPOCostwithallcost, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                    GridMerchandiserOrderSummay15A.FontBold = True

                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = COLTotalProfit
                    GridMerchandiserOrderSummay15A.Text = VB.Format(SubTotalFld.TotTotalProfitincludingVAT, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = 1
                    GridMerchandiserOrderSummay15A.FontBold = True


                    ' Row 0 is the column header row, and its CellTag names what the column holds,
                    ' so total cells are placed by tag rather than by column number. Only columns
                    ' from COLINVVALUEINUSD to MaxCols are searched.
                    For colcnt = COLINVVALUEINUSD To GridMerchandiserOrderSummay15A.MaxCols
                        ' CellTag is read from the header cell, so Row is set to 0 for every
                        ' column. Once a match is written, Row and Col point at the total cell
                        ' until the next pass resets them.
                        GridMerchandiserOrderSummay15A.Row = 0
                        GridMerchandiserOrderSummay15A.Col = colcnt
                        If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalSupplierValue" Then
                            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                            GridMerchandiserOrderSummay15A.Col = colcnt
                            ' BuyerSupplierTotal is a per-buyer field held in GrandTotalFld and is
                            ' cleared after this row is written.
                            GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.BuyerSupplierTotal, "#0.00")
                            GridMerchandiserOrderSummay15A.TypeHAlign = 1
                            GridMerchandiserOrderSummay15A.FontBold = True
                        End If
                        If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalPOCost" Then
                            ' The buyer row's PO cost is TotBuyerPOCost, the sum of the row PO
                            ' costs for this buyer.
                            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                            GridMerchandiserOrderSummay15A.Col = colcnt
                            GridMerchandiserOrderSummay15A.Text = VB.Format(SubTotalFld.TotBuyerPOCost, "#0.00")
                            GridMerchandiserOrderSummay15A.TypeHAlign = 1
                            GridMerchandiserOrderSummay15A.FontBold = True

                        End If
                        If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalBuyerValue" Then
                            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                            GridMerchandiserOrderSummay15A.Col = colcnt
                            ' The TotalBuyerValue column shows the buyer's USD selling value, the
                            ' same sum written to the USD value column of this row.
                            GridMerchandiserOrderSummay15A.Text = VB.Format(SubTotalFld.TotTorsatraValueInUSD, "#0.00")
                            GridMerchandiserOrderSummay15A.TypeHAlign = 1
                            GridMerchandiserOrderSummay15A.FontBold = True

                        End If
                        If Trim(GridMerchandiserOrderSummay15A.CellTag) = "ActualProfit" Then
                            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                            GridMerchandiserOrderSummay15A.Col = colcnt
                            ' TotBuyerActualProfit sums, order by order, the USD selling value
                            ' minus the PO cost from cost line totals. It does not use the
                            ' per-piece cost column, so it can differ from the profit column on
                            ' the same row.
                            GridMerchandiserOrderSummay15A.Text = VB.Format(SubTotalFld.TotBuyerActualProfit, "#0.00")
                            GridMerchandiserOrderSummay15A.TypeHAlign = 1
                            GridMerchandiserOrderSummay15A.FontBold = True

                        End If
                        If Trim(GridMerchandiserOrderSummay15A.CellTag) = "ProfitMargin" Then
                            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                            GridMerchandiserOrderSummay15A.Col = colcnt
                            ' Val returns Double, so a buyer with zero USD value does not throw
                            ' here; the division gives an infinite or NaN result instead.
                            GridMerchandiserOrderSummay15A.Text = VB.Format((Val(SubTotalFld.TotBuyerActualProfit) * 100) / Val(SubTotalFld.TotTorsatraValueInUSD), "#0.00")
                            GridMerchandiserOrderSummay15A.TypeHAlign = 1
                            GridMerchandiserOrderSummay15A.FontBold = True

                        End If
                        If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalSeaFrieghtandDeliveryValue" Then
                            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                            GridMerchandiserOrderSummay15A.Col = colcnt
                            ' The buyer freight-and-delivery figure is sea freight + delivery +
                            ' import air + customs + other, for example 250 + 100 + 300 + 80 + 20
                            ' = 750.
                            GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.BuyerSeeFrightCost) + Val(GrandTotalFld.BuyerDeliveryFrieghtCost) + Val(GrandTotalFld.BuyerImportAirFrieghtCost) + Val(GrandTotalFld.BuyerCustomClearance) + Val(GrandTotalFld.BuyerOtherCost)
                            GridMerchandiserOrderSummay15A.CellType = 5
                            GridMerchandiserOrderSummay15A.TypeHAlign = 1
                            GridMerchandiserOrderSummay15A.FontBold = True
                        End If
                        If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalAirFrieghtValuebyTorsatra" Then
                            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                            GridMerchandiserOrderSummay15A.Col = colcnt
                            ' Val of a Decimal gives a Double written in its default text form.
                            ' Unlike the formatted totals, this column is not fixed to two
                            ' decimals.
                            GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.BuyerAirFrieghtCostTorsatra)
                            GridMerchandiserOrderSummay15A.CellType = 5
                            GridMerchandiserOrderSummay15A.TypeHAlign = 1
                            GridMerchandiserOrderSummay15A.FontBold = True
                        End If
                        If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalAirFrieghtValuebyFactory" Then
                            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                            GridMerchandiserOrderSummay15A.Col = colcnt
                            GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.BuyerAirFrieghtCostFactory)
                            GridMerchandiserOrderSummay15A.CellType = 5
                            GridMerchandiserOrderSummay15A.TypeHAlign = 1
                            GridMerchandiserOrderSummay15A.FontBold = True
                        End If
                    Next
                End With

                ' Buyer-level totals are cleared after the buyer row is written and before the
                ' next customer starts. The Buyer fields kept in GrandTotalFld are per-buyer as
                ' well and are cleared here with them.
                SubTotalFld.TotShippedQty = 0
                ' Order quantity and the invoice and selling value totals per buyer start again
                ' from zero for the next customer.
                SubTotalFld.TotOrderQty = 0
                SubTotalFld.TotInvoiceValueInEuro = 0
                SubTotalFld.TotInvoiceValueInGBP = 0
                SubTotalFld.TotInvoiceValueInUSD = 0
                SubTotalFld.TotTorsatraValueInEuro = 0
                SubTotalFld.TotTorsatraValueInGBP = 0
                SubTotalFld.TotTorsatraValueInUSD = 0

                ' The Buyer cost fields of GrandTotalFld feed only the tag columns of the buyer
                ' row. They are zeroed here so the next customer's freight sum starts empty.
                GrandTotalFld.BuyerDeliveryFrieghtCost = 0
                GrandTotalFld.BuyerAirFrieghtCost = 0
                GrandTotalFld.BuyerImportAirFrieghtCost = 0
                GrandTotalFld.BuyerSeeFrightCost = 0

                SubTotalFld.TotSupplierTotal = 0
                SubTotalFld.TotPOCost = 0
                SubTotalFld.TotActualProfit = 0

                SubTotalFld.TotBuyerPOCost = 0
                SubTotalFld.TotBuyerActualProfit = 0

                SubTotalFld.TotSupplierTotal = 0
                GrandTotalFld.BuyerSupplierTotal = 0
                GrandTotalFld.BuyerCustomClearance = 0
                GrandTotalFld.BuyerOtherCost = 0
                GrandTotalFld.BuyerAirFrieghtCostFactory = 0

                GrandTotalFld.BuyerAirFrieghtCostTorsatra = 0
                ' These TotTotal* fields are not added to in this method and are zeroed with the
                ' buyer totals.
                SubTotalFld.TotTotalPrintCost = 0
                SubTotalFld.TotTotalCustomCLRCost = 0
                SubTotalFld.TotTotalImpAccesoriesandImpairfreight = 0
                SubTotalFld.TotTotalTestingDNandAirfreightandOthercharges = 0
                SubTotalFld.TotTotalSeafreightanddelcharges = 0
                SubTotalFld.TotTotalRoyalty = 0
                SubTotalFld.TotTotalPOCostExcludingPrintandFactoryInvoicedPrice = 0
                SubTotalFld.TotTotalPOCostwithallcost = 0
                SubTotalFld.TotTotalVatonTorsatraValue = 0
                SubTotalFld.TotTotalPurchaseAllowance = 0
                SubTotalFld.TotDiscountonTorsatraValue = 0
                SubTotalFld.TotTotalTorsatraValueinUSDincludingVATdeductingothercost = 0
                SubTotalFld.TotTotalTorsatraValueinUSDexludingVATandothercost = 0
                SubTotalFld.TotTotalProfitincludingVAT = 0
                SubTotalFld.TotTotalProfitexcludingVAT = 0
            Next


            ' The grand total row is appended after all buyers. TopRow = 1 scrolls the grid back
            ' to the first row.
            With GridMerchandiserOrderSummay15A
                .MaxRows = .MaxRows + 1

                ' TopRow is set before the last row is filled, so the grid shows the top of the
                ' report once the load ends.
                GridMerchandiserOrderSummay15A.TopRow = 1
                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = 9
                GridMerchandiserOrderSummay15A.Text = "Grand Total"
                GridMerchandiserOrderSummay15A.TypeHAlign = 1
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLShippedQty
                ' Grand quantities are written unformatted, like the buyer row, from the sums kept
                ' at row level throughout the load.
                GridMerchandiserOrderSummay15A.Text = GrandTotalFld.ShippedQty
                GridMerchandiserOrderSummay15A.TypeHAlign = 1
                GridMerchandiserOrderSummay15A.FontBold = True


                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLOrderQty
                GridMerchandiserOrderSummay15A.Text = GrandTotalFld.OrderQty
                GridMerchandiserOrderSummay15A.TypeHAlign = 1
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLINVVALUEINEURO
                GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.InvoiceValueInEuro, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = 1
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLINVVALUEINUSD
                GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.InvoiceValueInUSD, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = 1
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLINVVALUEINGBP
                GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.InvoiceValueInGBP, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = 1
                GridMerchandiserOrderSummay15A.FontBold = True


                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINEURO
                GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.TorsatraValueInEuro, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = 1
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINUSD
                GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.TorsatraValueInUSD, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = 1
                GridMerchandiserOrderSummay15A.FontBold = True


                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINGBP
                GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.TorsatraValueInGBP, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = 1
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLTotalPOCostwithallcost
                ' The grand PO cost in this column sums the per-piece cost times OrderQty over all
                ' rows. The TotalPOCost tag column below shows the sum built from cost line
                ' totals.
                GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.TotalPOCostwithallcost, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = 1
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLTotalProfit
                GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.TotalProfitincludingVAT, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = 1
                GridMerchandiserOrderSummay15A.FontBold = True


                ' The grand row places its tag columns with the same header scan as the buyer row,
                ' reading the grand fields in place of the buyer fields.
                For colcnt1 = COLINVVALUEINUSD To GridMerchandiserOrderSummay15A.MaxCols
                    GridMerchandiserOrderSummay15A.Row = 0
                    GridMerchandiserOrderSummay15A.Col = colcnt1
                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalSupplierValue" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = colcnt1
                        ' GrandTotalFld.SupplierTotal is zeroed at the start of the load and is
                        ' not added to in this method.
                        GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.SupplierTotal, "#0.00")
                        GridMerchandiserOrderSummay15A.TypeHAlign = 1
                        GridMerchandiserOrderSummay15A.FontBold = True
                    End If
                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalPOCost" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = colcnt1
                        ' GrandTotalFld.POCost sums each row's invoice total plus its import air,
                        ' sea, delivery, customs and other totals. Two rows of 5750 and 4200 give
                        ' 9950.
                        GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.POCost, "#0.00")
                        GridMerchandiserOrderSummay15A.TypeHAlign = 1
                        GridMerchandiserOrderSummay15A.FontBold = True

                    End If
                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalBuyerValue" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = colcnt1
                        ' The grand TotalBuyerValue is the USD selling value summed over all rows,
                        ' the same figure as the grand USD value column.
                        GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.TorsatraValueInUSD, "#0.00")
                        GridMerchandiserOrderSummay15A.TypeHAlign = 1
                        GridMerchandiserOrderSummay15A.FontBold = True

                    End If
                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "ActualProfit" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = colcnt1
                        ' GrandTotalFld.ActualProfit grows once per order by that order's USD
                        ' value minus its PO cost. Orders of 7500 − 5750 and 3000 − 2600 give 1750
                        ' + 400 = 2150.
                        GridMerchandiserOrderSummay15A.Text = VB.Format(GrandTotalFld.ActualProfit, "#0.00")
                        GridMerchandiserOrderSummay15A.TypeHAlign = 1
                        GridMerchandiserOrderSummay15A.FontBold = True

                    End If
                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "ProfitMargin" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = colcnt1
                        ' This is the same margin as the buyer row: ActualProfit × 100 / USD
                        ' selling value, so 1400 × 100 / 7500 = 18.67. Val makes this a Double
                        ' division.
                        GridMerchandiserOrderSummay15A.Text = VB.Format((Val(GrandTotalFld.ActualProfit) * 100) / Val(GrandTotalFld.TorsatraValueInUSD), "#0.00")
                        GridMerchandiserOrderSummay15A.TypeHAlign = 1
                        GridMerchandiserOrderSummay15A.FontBold = True

                    End If
                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalSeaFrieghtandDeliveryValue" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = colcnt1
                        ' This is the grand counterpart of the buyer freight sum and uses the
                        ' grand fields accumulated row by row.
                        GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.SeeFrightCost) + Val(GrandTotalFld.DeliveryFrieghtCost) + Val(GrandTotalFld.ImportAirFrieghtCost) + Val(GrandTotalFld.CustomClearance) + Val(GrandTotalFld.OtherCost)
                        GridMerchandiserOrderSummay15A.CellType = 5
                        GridMerchandiserOrderSummay15A.TypeHAlign = 1
                        GridMerchandiserOrderSummay15A.FontBold = True
                    End If
                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalAirFrieghtValuebyTorsatra" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = colcnt1
                        ' The two grand air freight fields are written as Val's Double text
                        ' without a format, the same as on the buyer row.
                        GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.AirFrieghtCostTorsatra)
                        GridMerchandiserOrderSummay15A.CellType = 5
                        GridMerchandiserOrderSummay15A.TypeHAlign = 1
                        GridMerchandiserOrderSummay15A.FontBold = True
                    End If
                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalAirFrieghtValuebyFactory" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = colcnt1
                        GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.AirFrieghtCostFactory)
                        GridMerchandiserOrderSummay15A.CellType = 5
                        GridMerchandiserOrderSummay15A.TypeHAlign = 1
                        GridMerchandiserOrderSummay15A.FontBold = True
                    End If
                Next
            End With

            ' Grand totals are also cleared at the start of the load; this block leaves them at
            ' zero once the report has been written.
            GrandTotalFld.ActualFactoryValue = 0
            GrandTotalFld.Comminsion = 0
            GrandTotalFld.Deliverycost = 0
            GrandTotalFld.FaightAmount = 0
            GrandTotalFld.InvoiceValueInEuro = 0
            GrandTotalFld.InvoiceValueInGBP = 0
            GrandTotalFld.InvoiceValueInUSD = 0

            GrandTotalFld.TorsatraValueInEuro = 0
            GrandTotalFld.TorsatraValueInGBP = 0
            GrandTotalFld.TorsatraValueInUSD = 0

            GrandTotalFld.ReverseFactoryValue = 0

            GrandTotalFld.SeeFrightCost = 0

            GrandTotalFld.AirFrieghtCost = 0
            GrandTotalFld.ImportAirFrieghtCost = 0
            GrandTotalFld.DeliveryFrieghtCost = 0
            GrandTotalFld.SupplierTotal = 0
            GrandTotalFld.POCost = 0
            GrandTotalFld.ActualProfit = 0
            GrandTotalFld.CustomClearance = 0
            GrandTotalFld.OtherCost = 0
            GrandTotalFld.AirFrieghtCostFactory = 0
            GrandTotalFld.AirFrieghtCostTorsatra = 0

            ' These Total* grand fields are not added to in this method and are zeroed along with
            ' the rest.
            GrandTotalFld.TotalPrintCost = 0
            GrandTotalFld.TotalCustomCLRCost = 0
            GrandTotalFld.TotalImpAccesoriesandImpairfreight = 0
            GrandTotalFld.TotalTestingDNandAirfreightandOthercharges = 0
            GrandTotalFld.TotalSeafreightanddelcharges = 0
            GrandTotalFld.TotalRoyalty = 0
            GrandTotalFld.TotalPOCostExcludingPrintandFactoryInvoicedPrice = 0
            GrandTotalFld.TotalPOCostwithallcost = 0
            GrandTotalFld.TotalVatonTorsatraValue = 0
            GrandTotalFld.TotalPurchaseAllowance = 0
            GrandTotalFld.DiscountonTorsatraValue = 0
            GrandTotalFld.TotalTorsatraValueinUSDincludingVATdeductingothercost = 0
            GrandTotalFld.TotalTorsatraValueinUSDexludingVATandothercost = 0
            GrandTotalFld.TotalProfitincludingVAT = 0
            GrandTotalFld.TotalProfitexcludingVAT = 0
        Catch ex As Exception
            ' On any error the message is shown and the grid keeps the rows added before the
            ' failure. Totals left from it are cleared when the next load starts.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Exit Function

        End Try

    End Function


End Class
