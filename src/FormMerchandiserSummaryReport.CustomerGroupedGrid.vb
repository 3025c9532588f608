#Region "Imports"
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FPSpreadADO

#End Region

Partial Public Class FormMerchandiserSummaryReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the grid from one stored procedure result set. The code reads the tables as follows:
    ''' table 0 lists orders, table 1 holds detail rows carrying Customer and OrderId, table 2 lists
    ''' customers, table 3 holds process costs keyed by OrderId and ColorId, and table 4 holds trim
    ''' costs on the same key. Rows are grouped by customer, then by order. A Buyer Total row
    ''' follows each customer, and one Grand Total row ends the report.
    ''' </summary>
    Private Function LoadGridNew()

        ' The function never assigns its result, so it returns Nothing. Its effects are the grid
        ' rows, LblMessage, ButtonExcel and the GrandTotalFld and SubTotalFld fields, which it
        ' both adds to and clears during the run.
        Dim Proc As New WovenServ.WovenService
        ' An array declared with upper bound 2 has three slots. They are filled below with the
        ' @StrCond, @StrCond1 and @WithColour parameters, in that order.
        Dim SQLPar(2) As WovenServ.SqlParameter
        Dim CompanyUnit As String = ""
        ' Both condition strings start empty and grow by clauses that each begin with " And", so
        ' the first clause needs no special handling.
        Dim GroupCondition As String = ""
        Dim Varx As String
        Dim PrevOrderNo As String
        Dim SqlPar1 As New WovenServ.SqlParameter
        Dim SqlPar2 As New WovenServ.SqlParameter
        Dim SqlPar3 As New WovenServ.SqlParameter
        Dim PrevCustomerName As String
        Dim xmldata As String
        Dim Doc As New System.Xml.XmlDataDocument
        Dim Ds As New DataSet
        Dim Dt As New DataTable
        Dim CustomerRows() As DataRow
        Dim RowsX() As DataRow
        Dim OrderId As String
        Dim ColorId As String
        Dim OrderNo As String = ""
        Dim PrevStyleNo As String = ""
        Dim TrimType As String = ""
        Dim ProcessType As String
        Dim ShipQty As Decimal
        Dim TotalFactoryPriceinUSD As Decimal
        Dim TotalFactoryInvValueinTotalGBP As Decimal
        Dim TotalFactoryInvValueinTotalEURO As Decimal
        Dim TotalFactoryInvValueinTotalUSD As Decimal
        Dim TotalTorsatraInvValueinTotalGBP As Decimal
        Dim TotalTorsatraInvValueinTotalUSD As Decimal
        ' These amounts are Decimal while Val returns Double, so each assignment from Val below
        ' converts the Double result to Decimal.
        Dim FactoryInvValueinUSD As Decimal
        Dim TorsatraInvValueinUSD As Decimal
        Dim TotalPOCostPerPC As Decimal
        Dim TorsatraValueinGBP As Decimal
        Dim TorsatraValueinEURO As Decimal
        Dim TorsatraValueinUSD As Decimal
        Dim TotalProfit As Decimal
        Dim ProfitMargin As Decimal
        Dim Result As Boolean
        Dim SeaFreightPerPc As Decimal
        Dim RoadTransportPerPc As Decimal
        Dim CustomCLRPerPc As Decimal
        Dim OthersPerPc As Decimal
        Dim SeaFreight As Decimal
        Dim FaightAmount As Decimal
        Dim SeaFreightTotal As Decimal
        Dim RoadTransport As Decimal
        Dim CustomCLR As Decimal
        Dim CustomCLRTotal As Decimal
        Dim Others As Decimal
        Dim OthersAmount As Decimal
        Dim OtherTotal As Decimal
        Dim AirFreightAmount As Decimal
        Dim RoadTransportAmount As Decimal
        Dim CustomClrAmount As Decimal
        Dim Printing As Decimal
        Dim PrintingperPc As Decimal
        Dim PrintingAmount As Decimal
        Dim Testing As Decimal
        Dim TestingperPc As Decimal
        Dim TestingAmount As Decimal
        Dim FitPhotoshotOekotex As Decimal
        Dim FactoryAirFreight As Decimal
        Dim ExportAirFreightPerPc As Decimal
        Dim ExportAirFreightAmount As Decimal
        Dim ImportAirFreightPerPc As Decimal
        Dim ImportAirFreightAmount As Decimal
        Dim ImportAirFreightValue As Decimal
        Dim ImportAirFreightTotal As Decimal
        Dim Acsssories As Decimal
        Dim AcssoriesperPc As Decimal
        Dim AcssoriesAmount As Decimal
        Dim DNAdjustment As Decimal
        Dim DNAdjustmentperPc As Decimal
        Dim DNAdjustmentAmount As Decimal
        Dim DeliveryCharge As Decimal
        Dim DeliveryCharAmount As Decimal
        Dim Royalty As Decimal
        Dim RoyaltyPerPc As Decimal
        Dim RoyaltyAmount As Decimal
        Dim TotalPOCostwithSeaFrPerPC As Decimal
        Dim TotalPOCost As Decimal
        Dim TotalPOCostwithSeaFr As Decimal
        Dim ImpAccandImpairfreightperPc As Decimal
        Dim ImpAccandImpairfreight As Decimal
        Dim TestingDNandAirfreightandOthercharges As Decimal
        Dim TestingDNandAirfreightandOtherchargesperPc As Decimal
        Dim TotalPOCostExcludingPrintandFactoryInvoicedPrice As Decimal
        Dim TotalPOCostExcludingPrintandFactoryInvoicedPricePC As Decimal

        ' DoEvents lets the label paint before the blocking web service call holds the UI thread.
        LblMessage.Visible = True
        Application.DoEvents()
        LblMessage.Visible = True
        ' This text stays on the label until the order loop replaces it with the per-order
        ' progress message.
        LblMessage.Text = "Getting Data From Server" & vbCrLf & "       Please Wait..."

        ' One Try covers the reset, the service call, every row written and the closing clear of
        ' the grand totals, so any exception ends the whole load at the Catch.
        Try
            ' Rows are added by raising MaxRows by one, so clearing to zero makes the first detail
            ' row row 1.
            GridMerchandiserOrderSummay15A.MaxRows = 0
            ' The grand total fields shown in the Grand Total row, and the order fields that feed
            ' ActualProfit, are cleared before the run.
            GrandTotalFld.TotalPOCostwithallcost = 0
            GrandTotalFld.TotalProfitincludingVAT = 0
            GrandTotalFld.CustomClearance = 0
            GrandTotalFld.OtherCost = 0
            GrandTotalFld.ImportAirFrieghtCost = 0
            GrandTotalFld.AirFrieghtCostFactory = 0
            GrandTotalFld.AirFrieghtCostTorsatra = 0
            SubTotalFld.TorsatraValueInUSD = 0
            SubTotalFld.TotPOCost = 0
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
            ' Only the fields listed here are zeroed at the start. The Buyer-prefixed
            ' GrandTotalFld fields and most Tot-prefixed SubTotalFld fields are not; they begin
            ' the run with whatever the clearing after the last Buyer Total row left in them.
            GrandTotalFld.ActualProfit = 0

            ' Each filter clause starts with " And" so the procedure can add the whole text to its
            ' own WHERE clause. A Tag of zero, or one that Val cannot read as a number, means no
            ' buyer or factory filter. This fragment filters on OH.ShipDt and OH.FactoryId.
            GroupCondition = GroupCondition & " And OH.CompanyId=" & Val(gblCompId)
            ' Year() takes only the year part of DateTimePickerYear, so the picker's month and day
            ' have no effect on the filter.
            GroupCondition = GroupCondition & " And YEAR(OH.ShipDt) = " & Year(DateTimePickerYear.Value)
            If Val(TextBoxBuyer.Tag) > 0 Then
                GroupCondition = GroupCondition & " And OH.BuyerId = " & Val(TextBoxBuyer.Tag)
            End If
            If Val(TextBoxFactory.Tag) > 0 Then
                GroupCondition = GroupCondition & " And OH.FactoryId = " & Val(TextBoxFactory.Tag)
            End If
            ' The date range is added on top of the year filter. A range outside the selected year
            ' returns no rows.
            If checkBoxDate.Checked = True Then
                ' The dates go into the text as quoted literals in DtToYMD form. BETWEEN includes
                ' both ends, so a From date later than To matches nothing.
                GroupCondition = GroupCondition & " and OH.ShipDt between '" & DtToYMD(DateTimePickerFrom.Value) & "' and '" & DtToYMD(DateTimePickerTo.Value) & "'"
            End If

            ' This mirrors GroupCondition for the procedure's second condition, @StrCond1. It
            ' filters on OD.ShipDt and on WH.UnitId for the factory, not on OH. Any new filter has
            ' to be added to both strings in matching form.
            CompanyUnit = CompanyUnit & " And OH.CompanyId=" & Val(gblCompId)
            CompanyUnit = CompanyUnit & " And YEAR(OD.ShipDt) = " & Year(DateTimePickerYear.Value)

            If Val(TextBoxBuyer.Tag) > 0 Then
                CompanyUnit = CompanyUnit & " And OH.BuyerId = " & Val(TextBoxBuyer.Tag)
            End If
            If Val(TextBoxFactory.Tag) > 0 Then
                ' The factory id is the same Tag value used in GroupCondition, but here it is
                ' compared with WH.UnitId.
                CompanyUnit = CompanyUnit & " And WH.UnitId = " & Val(TextBoxFactory.Tag)
            End If
            If checkBoxDate.Checked = True Then
                CompanyUnit = CompanyUnit & " and OD.ShipDt between '" & DtToYMD(DateTimePickerFrom.Value) & "' and '" & DtToYMD(DateTimePickerTo.Value) & "'"
            End If

            SqlPar1.ParameterName = "@StrCond"
            SqlPar1.DbType = WovenServ.DbType.String
            ' The whole condition text is sent as a single String parameter value, not as separate
            ' typed parameters.
            SqlPar1.Value = GroupCondition

            SqlPar2.ParameterName = "@StrCond1"
            SqlPar2.DbType = WovenServ.DbType.String
            SqlPar2.Value = CompanyUnit

            ' The procedure takes the colour flag as the string "Y" or "N", not as a Boolean.
            SqlPar3.ParameterName = "@WithColour"
            SqlPar3.DbType = WovenServ.DbType.String
            ' When colour-wise is unchecked the procedure receives "N", and further down column 8
            ' is hidden on every row written.
            If ChkColorWise.Checked = True Then
                SqlPar3.Value = "Y"
            Else
                SqlPar3.Value = "N"
            End If

            SQLPar(0) = SqlPar1
            SQLPar(1) = SqlPar2
            SQLPar(2) = SqlPar3

            ' The service returns an XML node. Its OuterXml is parsed again and turned into a
            ' DataSet through cnvtToDs.
            xmldata = Proc.FillDatasetFromProcedure("ProcMerchandiserOrderSummay15ANew", SQLPar).OuterXml
            Doc.LoadXml(xmldata)
            Ds = cnvtToDs(Doc)
            ' The loops below read tables 0 to 4. Fewer than five tables is treated as no data,
            ' and Excel export is turned off so an older grid cannot be exported. Past this check,
            ' the Tables.Count tests at 494 and 572 always pass.
            If Ds.Tables.Count() < 5 Then
                MsgBox("Records not Found!", MsgBoxStyle.Information, Me.Text)
                GridMerchandiserOrderSummay15A.MaxRows = 0
                ButtonExcel.Enabled = False
                ' On this early return the label is still visible with the "Getting Data From
                ' Server" text. This function hides the label only after a customer's rows are
                ' written.
                Exit Function
            Else
                ButtonExcel.Enabled = True
            End If

            ' These running values start at zero for the run. Most of them are zeroed again per
            ' detail row or per order further down, so this block matters mainly for the first
            ' order.
            Result = False
            PrevOrderNo = ""
            PrevStyleNo = ""
            PrevCustomerName = ""
            OrderId = ""
            ColorId = ""
            ShipQty = 0
            SeaFreight = 0
            SeaFreightPerPc = 0
            ExportAirFreightAmount = 0
            ExportAirFreightPerPc = 0
            ImportAirFreightAmount = 0
            ImportAirFreightPerPc = 0
            DeliveryCharAmount = 0
            DeliveryCharge = 0
            FaightAmount = 0
            AirFreightAmount = 0
            ImportAirFreightValue = 0
            CustomCLR = 0
            CustomCLRPerPc = 0
            CustomClrAmount = 0
            TotalFactoryInvValueinTotalUSD = 0
            TotalFactoryPriceinUSD = 0
            TotalTorsatraInvValueinTotalUSD = 0
            TotalTorsatraInvValueinTotalGBP = 0
            Printing = 0
            PrintingperPc = 0
            PrintingAmount = 0
            ImpAccandImpairfreight = 0
            Acsssories = 0
            AcssoriesperPc = 0
            AcssoriesAmount = 0
            Testing = 0
            TestingperPc = 0
            TestingAmount = 0
            Royalty = 0
            RoyaltyPerPc = 0
            RoyaltyAmount = 0
            DNAdjustment = 0
            DNAdjustmentperPc = 0
            DNAdjustmentAmount = 0
            TestingDNandAirfreightandOthercharges = 0
            TotalPOCostwithSeaFr = 0
            TotalPOCost = 0
            OthersAmount = 0
            Others = 0
            OthersPerPc = 0
            TestingDNandAirfreightandOtherchargesperPc = 0
            TotalPOCostExcludingPrintandFactoryInvoicedPricePC = 0
            TotalPOCostExcludingPrintandFactoryInvoicedPrice = 0
            ProfitMargin = 0
            TotalFactoryInvValueinTotalGBP = 0
            TotalFactoryInvValueinTotalEURO = 0
            TotalProfit = 0
            TorsatraValueinGBP = 0
            TorsatraValueinEURO = 0
            TotalPOCostPerPC = 0
            RoadTransportAmount = 0
            SeaFreightTotal = 0
            FitPhotoshotOekotex = 0
            FactoryAirFreight = 0
            ImportAirFreightTotal = 0
            RoadTransport = 0
            FactoryInvValueinUSD = 0
            TorsatraInvValueinUSD = 0
            TorsatraValueinUSD = 0
            TotalPOCostwithSeaFrPerPC = 0
            ImpAccandImpairfreightperPc = 0
            RoadTransportPerPc = 0
            CustomCLRTotal = 0
            OtherTotal = 0
            ProcessType = ""
            ' COLIncoTerms is the last column filled, and the header tag scans below run up to
            ' MaxCols.
            GridMerchandiserOrderSummay15A.MaxCols = COLIncoTerms

            ' The outer loop makes one pass per customer in table 2, in table order. Each pass
            ' writes that customer's matched detail rows, order by order in table 0 order, and
            ' then exactly one Buyer Total row.
            For i As Integer = 0 To Ds.Tables(2).Rows.Count - 1

                ' Apostrophes are doubled because the customer name is placed inside a quoted
                ' DataTable.Select filter literal.
                CustomerRows = Ds.Tables(1).Select("Customer= '" & Ds.Tables(2).Rows(i).Item("Customer").ToString.Replace("'", "''") & "' ")

                ' Every customer scans every order in table 0, so the work grows with customers
                ' times orders, and each pass runs a Select on table 1.
                For j As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    ' Inside this With, setting .Row and .Col selects the current cell. Each later
                    ' .Text, .CellType, .TypeHAlign or .ColHidden write applies to that cell or
                    ' its column, so every value has to come after the .Col it belongs to.
                    With GridMerchandiserOrderSummay15A
                        ' DoEvents runs once per order. Besides repainting the label, it processes
                        ' other pending window messages, so clicks on the form can run while this
                        ' loop is still filling the grid.
                        Application.DoEvents()

                        ' Visible is set again on each order because the label is hidden after
                        ' each customer's Buyer Total row.
                        LblMessage.Visible = True
                        ' The second number shown is the grid's current row count, not the number
                        ' of orders.
                        LblMessage.Text = "Loading Data " & j.ToString & " of " & GridMerchandiserOrderSummay15A.MaxRows.ToString & vbCrLf & "       Please Wait..."

                        ' One order can return several detail rows for a customer. Each becomes
                        ' its own grid row with its own cost lookup.
                        RowsX = Ds.Tables(1).Select("OrderId= '" & Ds.Tables(0).Rows(j).Item("OrderId") & "' and Customer= '" & Ds.Tables(2).Rows(i).Item("Customer").ToString.Replace("'", "''") & "' ")

                        ' An order with no detail rows for this customer writes nothing and skips
                        ' the per-order profit and subtotal step. It reaches only the amount reset
                        ' after End With.
                        If RowsX.Length > 0 Then
                            Result = True
                            ' Each detail row becomes one grid row. The order-level steps after
                            ' this Next run once, after the last of them.
                            For k As Integer = 0 To RowsX.Length - 1

                                '-----------------------------------------------------------

                                GridMerchandiserOrderSummay15A.MaxRows = GridMerchandiserOrderSummay15A.MaxRows + 1
                                ' Each detail row is appended at the end, and the following .Col
                                ' writes target that new row.
                                .Row = GridMerchandiserOrderSummay15A.MaxRows
                                .Col = 1
                                .Text = Trim(RowsX(k).Item("Factory"))
                                ' Every data cell is made static text, so the grid shows the
                                ' values without offering them for editing.
                                .CellType = CellTypeConstants.CellTypeStaticText

                                .Col = 2
                                .Text = Trim(RowsX(k).Item("Customer"))
                                .CellType = CellTypeConstants.CellTypeStaticText
                                ' Kept for the Buyer Total row, which is written after the order
                                ' loop, when RowsX no longer points at this customer's rows.
                                PrevCustomerName = Trim(RowsX(k).Item("Customer"))

                                .Col = 3
                                .Text = Trim(RowsX(k).Item("StyleNo"))
                                PrevStyleNo = Trim(RowsX(k).Item("StyleNo"))
                                .CellType = CellTypeConstants.CellTypeStaticText
                                If PrevStyleNo.Length > 0 Then
                                    If Trim(PrevStyleNo) <> Trim(RowsX(k).Item("StyleNo")) Then
                                        .Col = 3
                                        .Text = Trim(RowsX(k).Item("StyleNo"))
                                        PrevStyleNo = Trim(RowsX(k).Item("StyleNo"))
                                        .CellType = CellTypeConstants.CellTypeStaticText
                                    End If
                                End If

                                .Col = 4
                                .Text = Trim(RowsX(k).Item("ArtNo"))
                                .CellType = CellTypeConstants.CellTypeStaticText

                                .Col = 5
                                .Text = Trim(RowsX(k).Item("OrderNo"))
                                ' OrderId and ColorId are kept to match this row's cost lines in
                                ' tables 3 and 4 below.
                                OrderId = Trim(RowsX(k).Item("OrderId"))
                                ColorId = Trim(RowsX(k).Item("ColorId"))
                                .CellType = CellTypeConstants.CellTypeStaticText

                                .Col = 6
                                .Text = Trim(RowsX(k).Item("DescriptionofGoods"))
                                .CellType = CellTypeConstants.CellTypeStaticText

                                .Col = 7
                                .Text = Trim(RowsX(k).Item("FabricsComposition"))
                                .CellType = CellTypeConstants.CellTypeStaticText

                                ' Column 8 is hidden unless colour-wise is checked, but its text
                                ' is written either way.
                                If ChkColorWise.Checked = True Then
                                    .Col = 8
                                    ' ColHidden acts on the whole column, so column 8 ends up
                                    ' shown or hidden according to the value written on the last
                                    ' row.
                                    .ColHidden = False
                                    .Col = 8
                                    .Text = Trim(RowsX(k).Item("Color"))
                                    .CellType = CellTypeConstants.CellTypeStaticText
                                Else
                                    .Col = 8
                                    .ColHidden = True
                                    .Col = 8
                                    .Text = Trim(RowsX(k).Item("Color"))
                                    .CellType = CellTypeConstants.CellTypeStaticText
                                End If

                                .Col = 9
                                .Text = Trim(RowsX(k).Item("ShipDt"))
                                .CellType = CellTypeConstants.CellTypeStaticText

                                .Col = COLMONTHOFBUYERSHIPMENT
                                .Text = Trim(RowsX(k).Item("MonthofBuyerShipment"))
                                .CellType = CellTypeConstants.CellTypeStaticText

                                .Col = COLFactoryDeliveryDate
                                .Text = Trim(RowsX(k).Item("FactoryDeliveryDate"))
                                .CellType = CellTypeConstants.CellTypeStaticText

                                .Col = COLOrderQty
                                .Text = Trim(RowsX(k).Item("OrderQty"))
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                .ColWidth(COLOrderQty) = 13
                                ' Totals are read back from the cell text with Val. Val stops at
                                ' the first character that is not part of a number, so text such
                                ' as "1,200" adds 1.
                                GrandTotalFld.OrderQty = GrandTotalFld.OrderQty + Val(.Text)
                                ' Example: an order with two detail rows of 300 and 200 leaves
                                ' OrderQty at 500 when its order-level step runs. The same 500 is
                                ' added to TotOrderQty for the buyer and to GrandTotalFld.OrderQty
                                ' for the report.
                                SubTotalFld.OrderQty = SubTotalFld.OrderQty + Val(.Text)
                                SubTotalFld.TotOrderQty = SubTotalFld.TotOrderQty + Val(.Text)

                                .Col = COLShippedQty
                                .Text = Trim(RowsX(k).Item("ShipQty"))
                                ' ShipQty takes the same Val of the cell text that the three
                                ' shipped totals below add.
                                ShipQty = Val(.Text)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                .ColWidth(COLShippedQty) = 13
                                GrandTotalFld.ShippedQty = GrandTotalFld.ShippedQty + Val(.Text)
                                SubTotalFld.ShippedQty = SubTotalFld.ShippedQty + Val(.Text)
                                SubTotalFld.TotShippedQty = SubTotalFld.TotShippedQty + Val(.Text)

                                .Col = COLBalanceQty
                                ' The balance quantity is shown on each row but added to no total,
                                ' so neither total row shows a balance figure.
                                .Text = Trim(RowsX(k).Item("BalanceQty"))
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                .ColWidth(COLBalanceQty) = 13

                                .Col = COLINVPRICEINGBP
                                ' Factory prices are written with two decimals through F2. The
                                ' buyer prices below are written as Val returns them.
                                .Text = Val(RowsX(k).Item("FactoryPriceinGBP")).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                .ColWidth(COLINVPRICEINGBP) = 13

                                ' The EURO factory price uses the literal column 16, while its GBP
                                ' and USD neighbours use named constants. A change to the column
                                ' layout has to move this number by hand.
                                .Col = 16
                                .Text = Val(RowsX(k).Item("FactoryPriceinEURO")).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                .ColWidth(16) = 13

                                .Col = COLINVPRICEINUSD
                                .Text = Val(RowsX(k).Item("FactoryPriceinUSD")).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                .ColWidth(COLINVPRICEINUSD) = 13

                                .Col = COLINVPRICEINUSD
                                ' Per-piece factory price in USD, carried into the per-piece cost
                                ' sum at 634.
                                TotalFactoryPriceinUSD = Val(RowsX(k).Item("FactoryPriceinUSD"))

                                '-----------------------------------------------------------------------
                                .Col = COLPADMAINVPRICEINGBP
                                ' Example: Val returns a buyer price of 12.50 as 12.5, and the
                                ' cell shows 12.5, while the factory price cells above show 12.50.
                                .Text = Val(RowsX(k).Item("BuyerPriceinGBP"))
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLPADMAINVPRICEINEURO
                                .Text = Val(RowsX(k).Item("BuyerPriceinEURO"))
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLPADMAINVPRICEINUSD
                                .Text = Val(RowsX(k).Item("BuyerPriceinUSD"))
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLINVVALUEINGBP
                                ' The three invoice values are written as the trimmed source text,
                                ' not reformatted. Each one is added to three totals: the
                                ' report-wide GrandTotalFld field, the per-order field and the
                                ' per-buyer Tot field.
                                .Text = Trim(RowsX(k).Item("TotalFactoryInvValueinTotalGBP"))
                                GrandTotalFld.InvoiceValueInGBP = GrandTotalFld.InvoiceValueInGBP + Val(.Text)
                                SubTotalFld.InvoiceValueInGBP = SubTotalFld.InvoiceValueInGBP + Val(.Text)
                                SubTotalFld.TotInvoiceValueInGBP = SubTotalFld.TotInvoiceValueInGBP + Val(.Text)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                .ColWidth(COLINVVALUEINGBP) = 13

                                .Col = COLINVVALUEINEURO
                                .Text = Trim(RowsX(k).Item("TotalFactoryInvValueinTotalEURO"))
                                GrandTotalFld.InvoiceValueInEuro = GrandTotalFld.InvoiceValueInEuro + Val(.Text)
                                SubTotalFld.InvoiceValueInEuro = SubTotalFld.InvoiceValueInEuro + Val(.Text)
                                SubTotalFld.TotInvoiceValueInEuro = SubTotalFld.TotInvoiceValueInEuro + Val(.Text)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                .ColWidth(COLINVVALUEINEURO) = 13

                                .Col = COLINVVALUEINUSD
                                .Text = Trim(RowsX(k).Item("TotalFactoryInvValueinTotalUSD"))
                                GrandTotalFld.InvoiceValueInUSD = GrandTotalFld.InvoiceValueInUSD + Val(.Text)
                                SubTotalFld.InvoiceValueInUSD = SubTotalFld.InvoiceValueInUSD + Val(.Text)
                                SubTotalFld.TotInvoiceValueInUSD = SubTotalFld.TotInvoiceValueInUSD + Val(.Text)
                                ' FactoryInvValueinUSD keeps this row's USD invoice value for the
                                ' PO cost sum near the end of the row.
                                FactoryInvValueinUSD = Val(.Text)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                .ColWidth(COLINVVALUEINUSD) = 13

                                .Col = COLINVVALUEINUSD

                                ' TotalTorsatraInvValueinTotalUSD is loaded with the factory
                                ' invoice USD value. It enters the order cost sum at 642 as the
                                ' factory part and is zeroed after each order.
                                TotalFactoryInvValueinTotalUSD = Val(RowsX(k).Item("TotalFactoryInvValueinTotalUSD"))
                                TotalTorsatraInvValueinTotalUSD = Val(TotalFactoryInvValueinTotalUSD)

                                .Col = COLPADMAINVVALUEINGBP
                                ' The buyer-side values are rounded to two decimals first, and the
                                ' totals add the rounded text. Example: 7.126 is shown and added
                                ' as 7.13.
                                .Text = Val(RowsX(k).Item("TorsatraInvValueinGBP")).ToString("F2")
                                GrandTotalFld.TorsatraValueInGBP = GrandTotalFld.TorsatraValueInGBP + Val(.Text)
                                SubTotalFld.TorsatraValueInGBP = SubTotalFld.TorsatraValueInGBP + Val(.Text)
                                SubTotalFld.TotTorsatraValueInGBP = SubTotalFld.TotTorsatraValueInGBP + Val(.Text)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLPADMAINVVALUEINEURO
                                .Text = Val(RowsX(k).Item("TorsatraInvValueinEURO")).ToString("F2")
                                GrandTotalFld.TorsatraValueInEuro = GrandTotalFld.TorsatraValueInEuro + Val(.Text)
                                SubTotalFld.TorsatraValueInEuro = SubTotalFld.TorsatraValueInEuro + Val(.Text)
                                SubTotalFld.TotTorsatraValueInEuro = SubTotalFld.TotTorsatraValueInEuro + Val(.Text)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLPADMAINVVALUEINUSD
                                .Text = Val(RowsX(k).Item("TorsatraInvValueinUSD")).ToString("F2")
                                ' TorsatraInvValueinUSD comes from the rounded cell text.
                                ' TorsatraValueinUSD below comes from the unrounded column, and
                                ' only that one enters the row's profit.
                                TorsatraInvValueinUSD = Val(.Text)
                                GrandTotalFld.TorsatraValueInUSD = GrandTotalFld.TorsatraValueInUSD + Val(.Text)
                                SubTotalFld.TorsatraValueInUSD = SubTotalFld.TorsatraValueInUSD + Val(.Text)
                                SubTotalFld.TotTorsatraValueInUSD = SubTotalFld.TotTorsatraValueInUSD + Val(.Text)

                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                ' Buyer-side USD value of the row. Profit in the next cells is
                                ' this value minus TotalPOCost.
                                TorsatraValueinUSD = Val(RowsX(k).Item("TorsatraInvValueinUSD"))

                                .Col = COLMODEOFSHIPMENT
                                .Text = Trim(RowsX(k).Item("ModeofShipment"))
                                .CellType = CellTypeConstants.CellTypeStaticText

                                .Col = COLIncoTerms
                                ' The result-set column is read under the name IncoTrems, so the
                                ' procedure's output has to keep that exact spelling.
                                .Text = Trim(RowsX(k).Item("IncoTrems"))
                                .CellType = CellTypeConstants.CellTypeStaticText

                                ' These accumulators start from zero for every detail row, because
                                ' the cost lines of tables 3 and 4 are summed per OrderId and
                                ' ColorId.
                                Result = False
                                FitPhotoshotOekotex = 0
                                PrintingperPc = 0
                                TestingperPc = 0
                                OthersPerPc = 0
                                SeaFreightPerPc = 0
                                ExportAirFreightPerPc = 0
                                DeliveryCharge = 0
                                CustomCLRPerPc = 0
                                DNAdjustmentperPc = 0
                                AcssoriesperPc = 0
                                ImportAirFreightPerPc = 0
                                RoyaltyPerPc = 0
                                DNAdjustmentAmount = 0
                                AirFreightAmount = 0
                                ImportAirFreightValue = 0
                                RoadTransportAmount = 0
                                FaightAmount = 0
                                CustomClrAmount = 0
                                OthersAmount = 0
                                AcssoriesAmount = 0
                                PrintingAmount = 0
                                RoyaltyAmount = 0
                                TestingAmount = 0
                                FactoryAirFreight = 0
                                ImportAirFreightTotal = 0
                                RoadTransport = 0
                                SeaFreightTotal = 0
                                CustomCLRTotal = 0
                                OtherTotal = 0

                                ' Table 3 is scanned in full for each detail row. Matching
                                ' compares the trimmed OrderId and ColorId against the column
                                ' values.
                                If Ds.Tables.Count > 3 Then
                                    For x As Integer = 0 To Ds.Tables(3).Rows.Count - 1
                                        ' A cost line counts only when both keys match, so a line
                                        ' for the same order but a different ColorId is left out
                                        ' of this row.
                                        If Trim(OrderId) = Ds.Tables(3).Rows(x).Item("OrderId") And Trim(ColorId) = Ds.Tables(3).Rows(x).Item("ColorId") Then

                                            ' Inside one detail row, a later matching cost line of
                                            ' the same type overwrites the per-piece rate and the
                                            ' amount. Only the *Total accumulators
                                            ' (ImportAirFreightTotal, RoadTransport,
                                            ' SeaFreightTotal, CustomCLRTotal, OtherTotal) add up
                                            ' several lines of one type, and only they feed the PO
                                            ' cost at 698. ProcessType has to equal the strings
                                            ' below exactly for a cost line to count.
                                            If Ds.Tables(3).Rows(x).Item("ProcessType") = "Export Air Freight" Then
                                                ' Export air freight reaches AirFreightAmount only.
                                                ' That amount goes into the row's TotalPOCost and
                                                ' the air freight totals, but no *Total accumulator
                                                ' takes it.
                                                ExportAirFreightPerPc = Val(Ds.Tables(3).Rows(x).Item("PerPcsRate"))
                                                ExportAirFreightAmount = Val(Ds.Tables(3).Rows(x).Item("TotalAmount"))
                                                AirFreightAmount = Val(ExportAirFreightAmount)
                                            End If

                                            ' Import air freight is the one air freight type that
                                            ' also feeds ImportAirFreightTotal, so it counts in
                                            ' both the row's TotalPOCost and the PO cost.
                                            If Ds.Tables(3).Rows(x).Item("ProcessType") = "Import Air Freight" Then
                                                ImportAirFreightPerPc = Val(Ds.Tables(3).Rows(x).Item("PerPcsRate"))
                                                ImportAirFreightAmount = Val(Ds.Tables(3).Rows(x).Item("TotalAmount"))
                                                ImportAirFreightValue = Val(ImportAirFreightAmount)
                                                ImportAirFreightTotal = ImportAirFreightTotal + ImportAirFreightValue
                                            End If

                                            If Ds.Tables(3).Rows(x).Item("ProcessType") = "Delivery Charges" Then
                                                ' For Delivery Charges, DeliveryCharge holds the
                                                ' per-piece rate and RoadTransportAmount the amount.
                                                ' RoadTransport adds up the amounts of all matching
                                                ' lines.
                                                DeliveryCharge = Val(Ds.Tables(3).Rows(x).Item("PerPcsRate"))
                                                DeliveryCharAmount = Val(Ds.Tables(3).Rows(x).Item("TotalAmount"))
                                                RoadTransportAmount = Val(DeliveryCharAmount)
                                                RoadTransport = RoadTransport + RoadTransportAmount
                                            End If

                                            ' Example: two Sea Freight lines of 300 and 500 for
                                            ' the same OrderId and ColorId leave FaightAmount at
                                            ' 500 and SeaFreightTotal at 800. The 500 goes into
                                            ' the row's TotalPOCost and the freight totals; the
                                            ' 800 goes into the PO cost.
                                            If Ds.Tables(3).Rows(x).Item("ProcessType") = "Sea Freight" Then
                                                SeaFreightPerPc = Val(Ds.Tables(3).Rows(x).Item("PerPcsRate"))
                                                SeaFreight = Val(Ds.Tables(3).Rows(x).Item("TotalAmount"))
                                                FaightAmount = Val(SeaFreight)
                                                SeaFreightTotal = SeaFreightTotal + FaightAmount
                                            End If

                                            ' Custom clearance takes three routes: the last amount
                                            ' goes into the row's TotalPOCost and the
                                            ' CustomClearance totals, and the summed
                                            ' CustomCLRTotal goes into the PO cost.
                                            If Ds.Tables(3).Rows(x).Item("ProcessType") = "Custom CLR" Then
                                                CustomCLRPerPc = Val(Ds.Tables(3).Rows(x).Item("PerPcsRate"))
                                                CustomCLR = Val(Ds.Tables(3).Rows(x).Item("TotalAmount"))
                                                CustomClrAmount = Val(CustomCLR)
                                                CustomCLRTotal = CustomCLRTotal + CustomClrAmount
                                            End If

                                            ' Others lines follow the Custom CLR pattern: the last
                                            ' amount goes to the row cost and the OtherCost
                                            ' totals, and the summed OtherTotal goes to the PO
                                            ' cost. The per-piece rate fills the
                                            ' FitPhotoshotandOekotekOROthers column.
                                            If Ds.Tables(3).Rows(x).Item("ProcessType") = "Others" Then
                                                OthersPerPc = Val(Ds.Tables(3).Rows(x).Item("PerPcsRate"))
                                                Others = Val(Ds.Tables(3).Rows(x).Item("TotalAmount"))
                                                OthersAmount = Val(Others)
                                                OtherTotal = OtherTotal + OthersAmount
                                            End If

                                            If Ds.Tables(3).Rows(x).Item("ProcessType") = "Factory" Then

                                            End If

                                            ' Printing, Royalty, Testing and Debit Note keep only
                                            ' the last matching line's rate and amount. These
                                            ' reach the row's per-piece and TotalPOCost figures,
                                            ' but none of the summary freight or PO cost totals.
                                            If Ds.Tables(3).Rows(x).Item("ProcessType") = "Printing" Then
                                                PrintingperPc = Val(Ds.Tables(3).Rows(x).Item("PerPcsRate"))
                                                Printing = Val(Ds.Tables(3).Rows(x).Item("TotalAmount"))
                                                PrintingAmount = Val(Printing)
                                            End If

                                            If Ds.Tables(3).Rows(x).Item("ProcessType") = "Royalty" Then
                                                RoyaltyPerPc = Val(Ds.Tables(3).Rows(x).Item("PerPcsRate"))
                                                Royalty = Val(Ds.Tables(3).Rows(x).Item("TotalAmount"))
                                                RoyaltyAmount = Val(Royalty)
                                            End If

                                            If Ds.Tables(3).Rows(x).Item("ProcessType") = "Testing" Then
                                                TestingperPc = Val(Ds.Tables(3).Rows(x).Item("PerPcsRate"))
                                                Testing = Val(Ds.Tables(3).Rows(x).Item("TotalAmount"))
                                                TestingAmount = Val(Testing)
                                            End If

                                            If Ds.Tables(3).Rows(x).Item("ProcessType") = "Debit Note" Then
                                                DNAdjustmentperPc = Val(Ds.Tables(3).Rows(x).Item("PerPcsRate"))
                                                DNAdjustment = Val(Ds.Tables(3).Rows(x).Item("TotalAmount"))
                                                DNAdjustmentAmount = Val(DNAdjustment)
                                            End If

                                        End If
                                    Next
                                End If

                                '---------------------- Acsssories Charge ----------------------------------------------
                                If Ds.Tables.Count > 4 Then
                                    ' Table 4 adds accessories cost only where TrimType is spelled
                                    ' exactly "Acessories". A later match overwrites an earlier
                                    ' one.
                                    For x As Integer = 0 To Ds.Tables(4).Rows.Count - 1
                                        If Trim(OrderId) = Ds.Tables(4).Rows(x).Item("OrderId") And Trim(ColorId) = Ds.Tables(4).Rows(x).Item("ColorId") Then
                                            If Ds.Tables(4).Rows(x).Item("TrimType") = "Acessories" Then
                                                AcssoriesperPc = Val(Ds.Tables(4).Rows(x).Item("PerPcsRate"))
                                                Acsssories = Val(Ds.Tables(4).Rows(x).Item("TotalAmount"))
                                                AcssoriesAmount = Val(Acsssories)
                                            End If
                                        End If
                                    Next
                                End If

                                .Col = COLPrintngPriceperPc
                                ' Each per-piece cell shows the last matching rate for its type to
                                ' two decimals. Since the rates were zeroed before the scan, a
                                ' type with no matching cost line shows 0.00.
                                .Text = Val(PrintingperPc).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLTestingperPc
                                .Text = Val(TestingperPc).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLFitPhotoshotandOekotekOROthersperPc
                                .Text = Val(OthersPerPc).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLSeaFreightperPc
                                .Text = Val(SeaFreightPerPc).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLExportAirFreightperPc
                                .Text = Val(ExportAirFreightPerPc).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLRoadTransportORDeliveryChargeperPc
                                ' The delivery per-piece cell reads DeliveryCharge, the rate
                                ' variable filled from the Delivery Charges lines.
                                .Text = Val(DeliveryCharge).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLCustomCLRperPc
                                .Text = Val(CustomCLRPerPc).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLDNAdjustmentORDebitNoteperPc
                                .Text = Val(DNAdjustmentperPc).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLImpAccandImpairfreightperPc
                                ' This column shows accessories plus import air freight per piece
                                ' in one figure.
                                .Text = Val(AcssoriesperPc + ImportAirFreightPerPc).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLRoyaltyperPc
                                .Text = Val(RoyaltyPerPc).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                ' Per-piece cost of one detail row, counting the factory price in
                                ' USD and printing with every per-piece charge. Example: factory
                                ' price 5.00, sea freight 0.40, printing 0.30 and testing 0.10,
                                ' all else zero, give 5.80. The line below subtracts factory price
                                ' and printing, leaving 0.50. The cell written next shows the full
                                ' 5.80, not that reduced figure.
                                TestingDNandAirfreightandOtherchargesperPc = DNAdjustmentperPc + ExportAirFreightPerPc + ImportAirFreightPerPc + DeliveryCharge + SeaFreightPerPc + CustomCLRPerPc + OthersPerPc + TotalFactoryPriceinUSD + AcssoriesperPc + PrintingperPc + RoyaltyPerPc + TestingperPc
                                TotalPOCostExcludingPrintandFactoryInvoicedPricePC = TestingDNandAirfreightandOtherchargesperPc - (TotalFactoryPriceinUSD + PrintingperPc)
                                TotalPOCostExcludingPrintandFactoryInvoicedPrice = TestingDNandAirfreightandOtherchargesperPc
                                .Col = COLTotalPOCostPerPCwithallcost
                                .Text = Val(TotalPOCostExcludingPrintandFactoryInvoicedPrice).ToString("F2")
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                ' Order-level total cost in USD, built from order amounts rather
                                ' than per-piece rates. TotalTorsatraInvValueinTotalUSD here holds
                                ' the factory invoice value set a few lines up. Example: invoice
                                ' 10000, sea freight 800, printing 600 and testing 200 give
                                ' TotalPOCost = 11600. TotalPOCostwithSeaFr takes out invoice and
                                ' printing and leaves 1000; it is not written to the grid.
                                TestingDNandAirfreightandOthercharges = DNAdjustmentAmount + AirFreightAmount + ImportAirFreightValue + RoadTransportAmount + FaightAmount + CustomClrAmount + OthersAmount + TotalTorsatraInvValueinTotalUSD + AcssoriesAmount + PrintingAmount + RoyaltyAmount + TestingAmount
                                TotalPOCostwithSeaFr = TestingDNandAirfreightandOthercharges - (TotalTorsatraInvValueinTotalUSD + PrintingAmount)
                                TotalPOCost = TestingDNandAirfreightandOthercharges
                                .Col = COLTotalPOCostwithallcost
                                ' The cell holds TotalPOCost rounded to two decimals, and the
                                ' three totals add that rounded text.
                                .Text = Val(TotalPOCost).ToString("F2")
                                GrandTotalFld.TotalPOCostwithallcost = GrandTotalFld.TotalPOCostwithallcost + Val(.Text)
                                SubTotalFld.TotalPOCostwithallcost = SubTotalFld.TotalPOCostwithallcost + Val(.Text)
                                SubTotalFld.TotTotalPOCostwithallcost = SubTotalFld.TotTotalPOCostwithallcost + Val(.Text)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLTotalProfit
                                ' Example: a buyer value of 13000 and a TotalPOCost of 11600 give
                                ' 1400.00, which is added to the report, order and buyer profit
                                ' totals. A row whose costs exceed its buyer value shows a
                                ' negative profit.
                                .Text = Val(TorsatraValueinUSD - TotalPOCost).ToString("F2")
                                GrandTotalFld.TotalProfitincludingVAT = GrandTotalFld.TotalProfitincludingVAT + Val(.Text)
                                SubTotalFld.TotalProfitincludingVAT = SubTotalFld.TotalProfitincludingVAT + Val(.Text)
                                SubTotalFld.TotTotalProfitincludingVAT = SubTotalFld.TotTotalProfitincludingVAT + Val(.Text)
                                ' TotalProfit keeps the unrounded profit for the margin test and
                                ' the division below.
                                TotalProfit = Val(TorsatraValueinUSD - TotalPOCost)
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                .Col = COLProfitMargin
                                ' The margin is shown only when profit is positive. A loss or
                                ' break-even row shows 0.00 %. Example: profit 1400 on a buyer
                                ' value of 13000 shows 10.77 %.
                                If TotalProfit > 0 Then
                                    ' The text carries a trailing " %" sign, unlike the
                                    ' ProfitMargin cells on the total rows, which hold the number
                                    ' alone.
                                    .Text = Val(TotalProfit / TorsatraValueinUSD * 100).ToString("F2") & " %"
                                Else
                                    .Text = Val(0).ToString("F2") & " %"
                                End If
                                .CellType = CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                ' Grand and buyer cost totals grow per detail row from the order
                                ' amounts set by the cost scan above.
                                GrandTotalFld.AirFrieghtCost = GrandTotalFld.AirFrieghtCost + Convert.ToDouble(AirFreightAmount)
                                ' Despite the Tot prefix, TotAirFrieghtCost,
                                ' TotImportAirFrieghtCost, TotDeliveryFrieghtCost,
                                ' TotSeeFrightCost, TotCustomClearance and TotOtherCost are
                                ' cleared after each order. They never hold more than one order's
                                ' sums.
                                SubTotalFld.TotAirFrieghtCost = SubTotalFld.TotAirFrieghtCost + Convert.ToDouble(AirFreightAmount)
                                GrandTotalFld.ImportAirFrieghtCost = GrandTotalFld.ImportAirFrieghtCost + Convert.ToDouble(ImportAirFreightValue)
                                SubTotalFld.TotImportAirFrieghtCost = SubTotalFld.TotImportAirFrieghtCost + Convert.ToDouble(ImportAirFreightValue)
                                GrandTotalFld.DeliveryFrieghtCost = GrandTotalFld.DeliveryFrieghtCost + Convert.ToDouble(RoadTransportAmount)
                                SubTotalFld.TotDeliveryFrieghtCost = SubTotalFld.TotDeliveryFrieghtCost + Convert.ToDouble(RoadTransportAmount)
                                GrandTotalFld.SeeFrightCost = GrandTotalFld.SeeFrightCost + Convert.ToDouble(FaightAmount)
                                SubTotalFld.TotSeeFrightCost = SubTotalFld.TotSeeFrightCost + Convert.ToDouble(FaightAmount)
                                GrandTotalFld.CustomClearance = GrandTotalFld.CustomClearance + Convert.ToDouble(CustomClrAmount)
                                SubTotalFld.TotCustomClearance = SubTotalFld.TotCustomClearance + Convert.ToDouble(CustomClrAmount)
                                SubTotalFld.TotOtherCost = SubTotalFld.TotOtherCost + Convert.ToDouble(OthersAmount)
                                GrandTotalFld.OtherCost = GrandTotalFld.OtherCost + Convert.ToDouble(OthersAmount)
                                ' These Buyer-prefixed sums feed the
                                ' TotalSeaFrieghtandDeliveryValue cell of the Buyer Total row.
                                GrandTotalFld.BuyerCustomClearance = GrandTotalFld.BuyerCustomClearance + Convert.ToDouble(CustomClrAmount)
                                GrandTotalFld.BuyerOtherCost = GrandTotalFld.BuyerOtherCost + Convert.ToDouble(OthersAmount)
                                GrandTotalFld.BuyerAirFrieghtCost = GrandTotalFld.BuyerAirFrieghtCost + Convert.ToDouble(AirFreightAmount)
                                GrandTotalFld.BuyerImportAirFrieghtCost = GrandTotalFld.BuyerImportAirFrieghtCost + Convert.ToDouble(ImportAirFreightValue)
                                GrandTotalFld.BuyerDeliveryFrieghtCost = GrandTotalFld.BuyerDeliveryFrieghtCost + Convert.ToDouble(RoadTransportAmount)
                                GrandTotalFld.BuyerSeeFrightCost = GrandTotalFld.BuyerSeeFrightCost + Convert.ToDouble(FaightAmount)

                                GrandTotalFld.BuyerAirFrieghtCostTorsatra = GrandTotalFld.BuyerAirFrieghtCostTorsatra + Convert.ToDouble(FitPhotoshotOekotex)
                                SubTotalFld.TotAirFrieghtCostTorsatra = SubTotalFld.TotAirFrieghtCostTorsatra + Convert.ToDouble(FitPhotoshotOekotex)
                                GrandTotalFld.AirFrieghtCostTorsatra = GrandTotalFld.AirFrieghtCostTorsatra + Convert.ToDouble(FitPhotoshotOekotex)

                                GrandTotalFld.BuyerAirFrieghtCostFactory = GrandTotalFld.BuyerAirFrieghtCostFactory + Convert.ToDouble(FactoryAirFreight)
                                SubTotalFld.TotAirFrieghtCostFactory = SubTotalFld.TotAirFrieghtCostFactory + Convert.ToDouble(FactoryAirFreight)
                                GrandTotalFld.AirFrieghtCostFactory = GrandTotalFld.AirFrieghtCostFactory + Convert.ToDouble(FactoryAirFreight)

                                ' This PO cost feeds the TotalPOCost and ActualProfit summary
                                ' columns and differs from TotalPOCost above. It adds the factory
                                ' invoice USD value, import air freight, sea freight, delivery,
                                ' custom clearance and others. It leaves out printing, testing,
                                ' royalty, accessories, debit note and export air freight. For
                                ' example, invoice 10000, sea freight 800, delivery 150 and custom
                                ' clearance 50 add 11000 here, while the row's TotalPOCost also
                                ' counts printing and the rest.
                                GrandTotalFld.POCost = GrandTotalFld.POCost + Convert.ToDecimal(Val(FitPhotoshotOekotex) + Val(ImportAirFreightTotal) + Val(SeaFreightTotal) + Val(RoadTransport) + Val(FactoryInvValueinUSD) + Val(CustomCLRTotal) + Val(OtherTotal))
                                ' SubTotalFld.TotPOCost takes the same figure per order, because
                                ' it is cleared after each order; it is what the order's profit is
                                ' taken from. TotBuyerPOCost keeps the figure for the buyer row.
                                SubTotalFld.TotPOCost = SubTotalFld.TotPOCost + Convert.ToDecimal(Val(FitPhotoshotOekotex) + Val(ImportAirFreightTotal) + Val(SeaFreightTotal) + Val(RoadTransport) + Val(FactoryInvValueinUSD) + Val(CustomCLRTotal) + Val(OtherTotal))
                                SubTotalFld.TotBuyerPOCost = SubTotalFld.TotBuyerPOCost + Convert.ToDecimal(Val(FitPhotoshotOekotex) + Val(ImportAirFreightTotal) + Val(SeaFreightTotal) + Val(RoadTransport) + Val(FactoryInvValueinUSD) + Val(CustomCLRTotal) + Val(OtherTotal))

                            Next
                            ' Runs once per order, after all its detail rows. Profit is the
                            ' order's buyer value in USD minus the PO cost from the line at 699.
                            ' The non-Tot subtotal fields hold only this order at this point,
                            ' because they are cleared right below. TotActualProfit is also
                            ' cleared below for each order, so the next line adds only this
                            ' order's profit into the buyer's running TotBuyerActualProfit.
                            GrandTotalFld.ActualProfit = GrandTotalFld.ActualProfit + (SubTotalFld.TorsatraValueInUSD - SubTotalFld.TotPOCost)
                            SubTotalFld.TotActualProfit = SubTotalFld.TotActualProfit + (SubTotalFld.TorsatraValueInUSD - SubTotalFld.TotPOCost)
                            SubTotalFld.TotBuyerActualProfit = SubTotalFld.TotBuyerActualProfit + SubTotalFld.TotActualProfit
                            ' Two tiers of subtotals. The fields without a Tot prefix cover one
                            ' order and are cleared here. The Tot-prefixed fields cover one buyer
                            ' and stay in place until the Buyer Total row is written and they are
                            ' cleared after it. Keep new subtotal fields in the right tier, or
                            ' buyer totals will count only the last order or run across buyers.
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
                            AirFreightAmount = 0
                            ImportAirFreightValue = 0
                            FaightAmount = 0
                            RoadTransportAmount = 0
                            CustomClrAmount = 0
                            OthersAmount = 0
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
                    ' Runs after every order, matched or not, so one order's cost amounts are not
                    ' carried into the next order's totals.
                    DNAdjustmentAmount = 0
                    AirFreightAmount = 0
                    ImportAirFreightValue = 0
                    RoadTransportAmount = 0
                    FaightAmount = 0
                    CustomClrAmount = 0
                    ImpAccandImpairfreight = 0
                    OthersAmount = 0
                    TotalTorsatraInvValueinTotalUSD = 0
                    AcssoriesAmount = 0
                    PrintingAmount = 0
                    RoyaltyAmount = 0
                    TestingAmount = 0
                Next

                ' A Buyer Total row is appended for every customer in table 2. Its name comes from
                ' the last detail row written.
                LblMessage.Text = ""
                LblMessage.Visible = False
                ' The Buyer Total row is appended after the customer's last detail row. The
                ' customer name goes in column 2 and the label in column 9, both bold.
                GridMerchandiserOrderSummay15A.MaxRows = GridMerchandiserOrderSummay15A.MaxRows + 1
                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = 2
                GridMerchandiserOrderSummay15A.Text = PrevCustomerName
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignLeft
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = 9
                GridMerchandiserOrderSummay15A.Text = "Buyer Total"
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLShippedQty
                ' The quantity totals are written as they stand, while the money totals below go
                ' through Format with "#0.00".
                GridMerchandiserOrderSummay15A.Text = SubTotalFld.TotShippedQty
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLOrderQty
                GridMerchandiserOrderSummay15A.Text = SubTotalFld.TotOrderQty
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLINVVALUEINEURO
                ' "#0.00" gives at least one integer digit and exactly two decimals, with no
                ' thousands separator. Example: 1234.5 shows as 1234.50, and 0.5 as 0.50.
                GridMerchandiserOrderSummay15A.Text = Format(SubTotalFld.TotInvoiceValueInEuro, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLINVVALUEINUSD
                GridMerchandiserOrderSummay15A.Text = Format(SubTotalFld.TotInvoiceValueInUSD, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLINVVALUEINGBP
                GridMerchandiserOrderSummay15A.Text = Format(SubTotalFld.TotInvoiceValueInGBP, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINEURO
                GridMerchandiserOrderSummay15A.Text = Format(SubTotalFld.TotTorsatraValueInEuro, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINUSD
                GridMerchandiserOrderSummay15A.Text = Format(SubTotalFld.TotTorsatraValueInUSD, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINGBP
                GridMerchandiserOrderSummay15A.Text = Format(SubTotalFld.TotTorsatraValueInGBP, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLTotalPOCostwithallcost
                GridMerchandiserOrderSummay15A.Text = Format(SubTotalFld.TotTotalPOCostwithallcost, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                GridMerchandiserOrderSummay15A.FontBold = True

                GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                GridMerchandiserOrderSummay15A.Col = COLTotalProfit
                GridMerchandiserOrderSummay15A.Text = Format(SubTotalFld.TotTotalProfitincludingVAT, "#0.00")
                GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                GridMerchandiserOrderSummay15A.FontBold = True

                ' Summary columns are found through the CellTag of the header row (Row 0), not by
                ' a fixed index. The tag strings compared below must match the tags set on the
                ' header cells. The scan starts at COLINVVALUEINUSD and runs to MaxCols, which was
                ' set to COLIncoTerms.
                For j As Integer = COLINVVALUEINUSD To GridMerchandiserOrderSummay15A.MaxCols

                    ' Row 0 is the header row. Its CellTag is read for column j, and Row moves to
                    ' the total row only when the tag matches.
                    GridMerchandiserOrderSummay15A.Row = 0
                    GridMerchandiserOrderSummay15A.Col = j
                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalSupplierValue" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = j
                        GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.BuyerSupplierTotal, "#0.00")
                        GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        GridMerchandiserOrderSummay15A.FontBold = True

                    End If

                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalPOCost" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = j
                        ' TotBuyerPOCost is the per-row PO cost summed over all of this customer's
                        ' detail rows.
                        GridMerchandiserOrderSummay15A.Text = Format(SubTotalFld.TotBuyerPOCost, "#0.00")
                        GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        GridMerchandiserOrderSummay15A.FontBold = True

                    End If

                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalBuyerValue" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = j
                        GridMerchandiserOrderSummay15A.Text = Format(SubTotalFld.TotTorsatraValueInUSD, "#0.00")
                        GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        GridMerchandiserOrderSummay15A.FontBold = True

                    End If

                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "ActualProfit" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = j
                        ' Example: two orders of this buyer with profits 1000 and -200 show 800.00
                        ' here.
                        GridMerchandiserOrderSummay15A.Text = Format(SubTotalFld.TotBuyerActualProfit, "#0.00")
                        GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        GridMerchandiserOrderSummay15A.FontBold = True
                    End If

                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "ProfitMargin" Then
                        ' Example: a buyer profit of 800 on a buyer USD value of 10000 gives 8.00.
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = j
                        ' Val returns Double, so this division does not throw on zero. A buyer
                        ' with no USD value shows Infinity or NaN text in this cell.
                        GridMerchandiserOrderSummay15A.Text = Format((Val(SubTotalFld.TotBuyerActualProfit) * 100) / Val(SubTotalFld.TotTorsatraValueInUSD), "#0.00")
                        GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        GridMerchandiserOrderSummay15A.FontBold = True
                    End If

                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalSeaFrieghtandDeliveryValue" Then
                        ' The sum is assigned as a raw number, not through Format, so the cell can
                        ' show more or fewer than two decimals.
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = j
                        ' The buyer logistics sum adds sea freight, delivery, import air freight,
                        ' custom clearance and others. Export air freight is not part of it.
                        GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.BuyerSeeFrightCost) + Val(GrandTotalFld.BuyerDeliveryFrieghtCost) + Val(GrandTotalFld.BuyerImportAirFrieghtCost) + Val(GrandTotalFld.BuyerCustomClearance) + Val(GrandTotalFld.BuyerOtherCost)
                        GridMerchandiserOrderSummay15A.CellType = CellTypeConstants.CellTypeStaticText
                        GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        GridMerchandiserOrderSummay15A.FontBold = True
                    End If

                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalAirFrieghtValuebyTorsatra" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = j
                        GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.BuyerAirFrieghtCostTorsatra)
                        GridMerchandiserOrderSummay15A.CellType = CellTypeConstants.CellTypeStaticText
                        GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        GridMerchandiserOrderSummay15A.FontBold = True
                    End If

                    If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalAirFrieghtValuebyFactory" Then
                        GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                        GridMerchandiserOrderSummay15A.Col = j
                        GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.BuyerAirFrieghtCostFactory)
                        GridMerchandiserOrderSummay15A.CellType = CellTypeConstants.CellTypeStaticText
                        GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        GridMerchandiserOrderSummay15A.FontBold = True
                    End If

                Next

                ' Buyer-level Tot fields are cleared after the Buyer Total row, so the next
                ' customer starts from zero.
                SubTotalFld.TotShippedQty = 0
                SubTotalFld.TotOrderQty = 0
                SubTotalFld.TotInvoiceValueInEuro = 0
                SubTotalFld.TotInvoiceValueInGBP = 0
                SubTotalFld.TotInvoiceValueInUSD = 0
                SubTotalFld.TotTorsatraValueInEuro = 0
                SubTotalFld.TotTorsatraValueInGBP = 0
                SubTotalFld.TotTorsatraValueInUSD = 0
                ' The Buyer-prefixed fields on GrandTotalFld are cleared once per customer, so
                ' they hold per-buyer sums, while the other GrandTotalFld fields run across the
                ' whole report.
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

            ' TopRow = 1 scrolls the grid back to the first row once the Grand Total row is added.
            GridMerchandiserOrderSummay15A.MaxRows = GridMerchandiserOrderSummay15A.MaxRows + 1
            GridMerchandiserOrderSummay15A.TopRow = 1
            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
            GridMerchandiserOrderSummay15A.Col = 9
            ' The Grand Total row has the same layout as the Buyer Total rows, but it leaves
            ' column 2 empty and reads the report-wide GrandTotalFld fields.
            GridMerchandiserOrderSummay15A.Text = "Grand Total"
            GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
            GridMerchandiserOrderSummay15A.FontBold = True

            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
            GridMerchandiserOrderSummay15A.Col = COLShippedQty
            GridMerchandiserOrderSummay15A.Text = GrandTotalFld.ShippedQty
            GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
            GridMerchandiserOrderSummay15A.FontBold = True

            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
            GridMerchandiserOrderSummay15A.Col = COLOrderQty
            GridMerchandiserOrderSummay15A.Text = GrandTotalFld.OrderQty
            GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
            GridMerchandiserOrderSummay15A.FontBold = True

            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
            GridMerchandiserOrderSummay15A.Col = COLINVVALUEINEURO
            GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.InvoiceValueInEuro, "#0.00")
            GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
            GridMerchandiserOrderSummay15A.FontBold = True

            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
            GridMerchandiserOrderSummay15A.Col = COLINVVALUEINUSD
            GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.InvoiceValueInUSD, "#0.00")
            GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
            GridMerchandiserOrderSummay15A.FontBold = True

            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
            GridMerchandiserOrderSummay15A.Col = COLINVVALUEINGBP
            GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.InvoiceValueInGBP, "#0.00")
            GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
            GridMerchandiserOrderSummay15A.FontBold = True

            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
            GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINEURO
            GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.TorsatraValueInEuro, "#0.00")
            GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
            GridMerchandiserOrderSummay15A.FontBold = True

            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
            GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINUSD
            GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.TorsatraValueInUSD, "#0.00")
            GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
            GridMerchandiserOrderSummay15A.FontBold = True

            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
            GridMerchandiserOrderSummay15A.Col = COLPADMAINVVALUEINGBP
            GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.TorsatraValueInGBP, "#0.00")
            GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
            GridMerchandiserOrderSummay15A.FontBold = True

            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
            GridMerchandiserOrderSummay15A.Col = COLTotalPOCostwithallcost
            GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.TotalPOCostwithallcost, "#0.00")
            GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
            GridMerchandiserOrderSummay15A.FontBold = True

            GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
            GridMerchandiserOrderSummay15A.Col = COLTotalProfit
            GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.TotalProfitincludingVAT, "#0.00")
            GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
            GridMerchandiserOrderSummay15A.FontBold = True

            ' This is the same header-tag scan as on each Buyer Total row, reading report-wide
            ' fields instead. A header whose tag matches none of these strings leaves that column
            ' blank on both kinds of total row.
            For j As Integer = COLINVVALUEINUSD To GridMerchandiserOrderSummay15A.MaxCols

                GridMerchandiserOrderSummay15A.Row = 0
                GridMerchandiserOrderSummay15A.Col = j

                If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalSupplierValue" Then
                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = j
                    GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.SupplierTotal, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                    GridMerchandiserOrderSummay15A.FontBold = True

                End If

                If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalPOCost" Then
                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = j
                    ' POCost is the per-row PO cost summed over every detail row of every
                    ' customer.
                    GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.POCost, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                    GridMerchandiserOrderSummay15A.FontBold = True

                End If

                If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalBuyerValue" Then
                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = j
                    GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.TorsatraValueInUSD, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                    GridMerchandiserOrderSummay15A.FontBold = True

                End If

                If Trim(GridMerchandiserOrderSummay15A.CellTag) = "ActualProfit" Then
                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = j
                    ' ActualProfit is the sum, taken once per order, of each order's buyer USD
                    ' value minus its PO cost. Example: orders with profits 800 and 300 show
                    ' 1100.00.
                    GridMerchandiserOrderSummay15A.Text = Format(GrandTotalFld.ActualProfit, "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                    GridMerchandiserOrderSummay15A.FontBold = True
                End If

                If Trim(GridMerchandiserOrderSummay15A.CellTag) = "ProfitMargin" Then
                    ' Example: a grand profit of 1100 on a grand USD value of 22000 gives 5.00.
                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = j
                    ' As on the buyer row, the division is done in Double, so a grand USD value of
                    ' zero gives Infinity or NaN text, not an exception.
                    GridMerchandiserOrderSummay15A.Text = Format((Val(GrandTotalFld.ActualProfit) * 100) / Val(GrandTotalFld.TorsatraValueInUSD), "#0.00")
                    GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                    GridMerchandiserOrderSummay15A.FontBold = True
                End If

                If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalSeaFrieghtandDeliveryValue" Then
                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = j
                    ' The same five cost kinds as the buyer row, but taken from the report-wide
                    ' fields.
                    GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.SeeFrightCost) + Val(GrandTotalFld.DeliveryFrieghtCost) + Val(GrandTotalFld.ImportAirFrieghtCost) + Val(GrandTotalFld.CustomClearance) + Val(GrandTotalFld.OtherCost)
                    GridMerchandiserOrderSummay15A.CellType = CellTypeConstants.CellTypeStaticText
                    GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                    GridMerchandiserOrderSummay15A.FontBold = True
                End If

                If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalAirFrieghtValuebyTorsatra" Then
                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = j
                    GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.AirFrieghtCostTorsatra)
                    GridMerchandiserOrderSummay15A.CellType = CellTypeConstants.CellTypeStaticText
                    GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                    GridMerchandiserOrderSummay15A.FontBold = True
                End If

                If Trim(GridMerchandiserOrderSummay15A.CellTag) = "TotalAirFrieghtValuebyFactory" Then
                    GridMerchandiserOrderSummay15A.Row = GridMerchandiserOrderSummay15A.MaxRows
                    GridMerchandiserOrderSummay15A.Col = j
                    GridMerchandiserOrderSummay15A.Text = Val(GrandTotalFld.AirFrieghtCostFactory)
                    GridMerchandiserOrderSummay15A.CellType = CellTypeConstants.CellTypeStaticText
                    GridMerchandiserOrderSummay15A.TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                    GridMerchandiserOrderSummay15A.FontBold = True
                End If

            Next

            ' Clears the grand totals after the Grand Total row is written, and this also covers
            ' fields not cleared at the start. A run that ends in the Catch skips this step.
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
            ' Any error shows only its message. Rows already added stay in the grid, and the grand
            ' total clearing at the end is skipped.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Exit Function
        End Try

    End Function

End Class
