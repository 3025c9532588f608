' Builds an order summary grid for one company and invoice year, optionally narrowed by buyer,
' factory, invoice-date range and commercial invoice, and exports it as an HTML file opened in
' Excel. The buyer, factory and invoice text boxes each hold the chosen record's id in Tag. The
' search helpers set that id, the KeyUp handlers reset it to 0 when a box is emptied, and LoadGrid
' reads only these Tag values when it builds its filter. LoadGrid sends the filter to a stored
' procedure through the web service and rebuilds the returned XML as a DataSet. It then writes one
' grid row per detail row, grouped by customer and then by invoice, adding per-piece cost columns
' from the cost and trim tables. Export_To_Excel dumps the grid to HTML, puts the header that Rep
' builds from the same filters in front of it, rewrites the file through FileWrite and starts
' Excel on it.
#Region "Namespace imports"

Imports System.Text
Imports System.IO
#End Region

''' <summary>
''' The form keeps its filter state in the controls themselves: picker values, the date checkbox,
''' and the text plus Tag of the three lookup boxes. GridDetails is emptied at the start of every
''' load, so rows from an earlier load never mix with a new one.
''' </summary>
Public Class FormOrderSummaryReport

#Region "Private Declarations"

#Region "Constant Column Decalaration For Grid1"

    ''' <summary>
    ''' Public column numbers 1 to 25 in unbroken sequence, one per field, for the grid this region
    ''' names, so other code can address those columns by name.
    ''' </summary>
    Public Const ColChallanRef As Integer = 1
    Public Const ColChallanDate As Integer = 2
    Public Const ColGRNNo As Integer = 3
    Public Const ColGRNDate As Integer = 4
    Public Const colSupplier As Integer = 5
    Public Const colBuyerGrp As Integer = 6
    Public Const colBuyer As Integer = 7
    Public Const colDivision As Integer = 8
    Public Const ColSampleType As Integer = 9
    Public Const ColIPO As Integer = 10
    Public Const colSeason As Integer = 11
    Public Const ColHOD As Integer = 12
    Public Const colFabricType As Integer = 13
    Public Const colFabricQuality As Integer = 14
    Public Const colfabComp As Integer = 15
    Public Const colGSM As Integer = 16
    Public Const colWidth As Integer = 17
    Public Const colcolor As Integer = 18
    Public Const colPreparedBy As Integer = 19
    Public Const colUnit As Integer = 20
    Public Const ColRackNo As Integer = 21
    Public Const colReceivedQty As Integer = 22
    Public Const ColIssuedQty As Integer = 23
    Public Const colAvailable As Integer = 24
    Public Const colImage As Integer = 25
#End Region


#End Region

#Region "Constant Column Decalaration For Grid2"

    ''' <summary>
    ''' Column numbers 1 to 5 for the second grid of this region, in the same 1-based scheme.
    ''' </summary>
    Public Const ColDGRNno As Integer = 1
    Public Const ColDIssueDate As Integer = 2
    Public Const colDIssueTo As Integer = 3
    Public Const ColDIssueStyle As Integer = 4
    Public Const ColDIssueQty As Integer = 5
#End Region


#Region "Picture marker declarations"

    Private TempImg As Image


#End Region

#Region "Form Level Variables"

#Region "Constants"

    ''' <summary>
    ''' Column layout of GridDetails as LoadGrid fills it. Columns 1 to 6 are trimmed text, 7 to 27
    ''' are numbers printed with two decimals, and 28 to 31 are text again. Numbering starts at 1
    ''' because column 0 of the spread is the row header.
    ''' </summary>
    Private Const COLContractNo As Integer = 1

    Private Const COLOrderQty As Integer = 2
    Private Const COLFactory As Integer = 3
    Private Const COLStyleNo As Integer = 4
    Private Const COLDescription As Integer = 5
    Private Const COLFabric As Integer = 6

    Private Const COLFinalfactoryprice As Integer = 7
    Private Const COLTotalPrintCost As Integer = 8
    Private Const COLTotalImportedAccessoriesCost As Integer = 9
    Private Const COLTotalTestingAndInspectionCost As Integer = 10
    Private Const COLTotalFitPhotoOekoTexothersCost As Integer = 11
    Private Const COLTotalLicenseCost As Integer = 12
    Private Const COLTotalSeaAirFreightAndHandlingChargesCost As Integer = 13
    Private Const COLTotalRoadTransportost As Integer = 14
    Private Const COLFactoryInvoicePrice As Integer = 15
    Private Const COLROYALTYPRICE As Integer = 16
    Private Const COLPerOFROYALTYPAID As Integer = 17
    Private Const COLBUYERPRICE As Integer = 18
    Private Const COLExchRATE As Integer = 19
    Private Const COLBUYERPRICEINUSD As Integer = 20
    Private Const COLMARGIN As Integer = 21
    Private Const COLNETMARGINPer As Integer = 22

    Private Const COLFACTORYVALUE As Integer = 23
    Private Const COLFINALFACTORYVALUE As Integer = 24
    Private Const COLPADMAVALUEINUSD As Integer = 25
    Private Const COLPADMAVALUEINEURO As Integer = 26
    Private Const COLPADMAVALUEINGBP As Integer = 27
    Private Const COLBUYERDELIVERYDATE As Integer = 28
    Private Const COLSHIPMENTMODE As Integer = 29
    Private Const COLPADMAINVOICENUMBER As Integer = 30
    ''' <summary>
    ''' COLREMARKS must stay the highest index, because LoadGrid sets GridDetails.MaxCols from it. A
    ''' column numbered above 31 would fall outside the grid unless that line changes too.
    ''' </summary>
    Private Const COLREMARKS As Integer = 31


#End Region

#Region "Variables"
    ''' <summary>
    ''' Holds grand totals for the report. LoadGrid zeroes a subset of its fields before each load.
    ''' </summary>
    Private GrandTotalFld As GrandTotalColumns
    Private SubTotalFld As SubTotalColumns
    ''' <summary>
    ''' True while LoadGrid runs, so ButtonLoad_Click ignores further requests. This matters because
    ''' LoadGrid calls DoEvents, which lets a click or an Enter in the invoice box reach the form
    ''' mid-load.
    ''' </summary>
    Private LoadRunning As Boolean = False
#End Region

#End Region

#Region "Form Level Structure/Enumerators Declarations"

    ''' <summary>
    ''' Double accumulators, one per reported amount, used through GrandTotalFld. LoadGrid resets
    ''' only the fields it lists at its start, so every other field keeps whatever value it last
    ''' held.
    ''' </summary>
    Structure GrandTotalColumns
        Dim ShippedQty As Double
        Dim OrderQty As Double
        Dim InvoiceValueInEuro As Double
        Dim InvoiceValueInUSD As Double
        Dim InvoiceValueInGBP As Double
        Dim TorsatraValueInEuro As Double
        Dim TorsatraValueInUSD As Double
        Dim TorsatraValueInGBP As Double
        Dim ActualFactoryValue As Double
        Dim ReverseFactoryValue As Double
        Dim FaightAmount As Double

        Dim Comminsion As Double
        Dim Deliverycost As Double
        Dim NoOfPcs As Double

        Dim SeeFrightCost As Double
        Dim AirFrieghtCost As Double
        Dim ImportAirFrieghtCost As Double

        Dim DeliveryFrieghtCost As Double
        Dim AirFrieghtCostTorsatra As Double
        Dim AirFrieghtCostFactory As Double
        Dim CustomClearance As Double
        Dim OtherCost As Double

        Dim SupplierTotal As Double
        Dim POCost As Double
        Dim AdjustValue As Double
        Dim ActualProfit As Double

        Dim BuyerOtherCost As Double
        Dim BuyerCustomClearance As Double
        Dim BuyerSeeFrightCost As Double


        Dim BuyerAirFrieghtCostTorsatra As Double
        Dim BuyerAirFrieghtCostFactory As Double
        Dim BuyerAirFrieghtCost As Double
        Dim BuyerImportAirFrieghtCost As Double

        Dim BuyerDeliveryFrieghtCost As Double
        Dim BuyerSupplierTotal As Double
        Dim TotalPrintCost As Double
        Dim TotalImpAccesoriesandImpairfreight As Double
        Dim TotalTestingDNandAirfreightandOthercharges As Double
        Dim TotalSeafreightanddelcharges As Double
        Dim TotalRoyalty As Double
        Dim TotalPOCostExcludingPrintandFactoryInvoicedPrice As Double
        Dim TotalPOCostwithallcost As Double
        Dim TotalVatonTorsatraValue As Double
        Dim TotalPurchaseAllowance As Double
        Dim DiscountonTorsatraValue As Double
        Dim TotalTorsatraValueinUSDincludingVATdeductingothercost As Double
        Dim TotalTorsatraValueinUSDexludingVATandothercost As Double
        Dim TotalProfitincludingVAT As Double
        Dim TotalProfitexcludingVAT As Double

    End Structure
    

    ''' <summary>
    ''' Subtotal accumulators mostly laid out in pairs, a plain field beside a Tot-prefixed field
    ''' for the same amount, used through SubTotalFld.
    ''' </summary>
    Structure SubTotalColumns
        Dim ShippedQty As Double
        Dim OrderQty As Double
        Dim InvoiceValueInEuro As Double
        Dim InvoiceValueInUSD As Double
        Dim InvoiceValueInGBP As Double
        Dim TorsatraValueInEuro As Double
        Dim TorsatraValueInUSD As Double
        Dim TorsatraValueInGBP As Double
        Dim TotShippedQty As Double
        Dim TotOrderQty As Double
        Dim TotInvoiceValueInEuro As Double
        Dim TotInvoiceValueInUSD As Double
        Dim TotInvoiceValueInGBP As Double
        Dim TotTorsatraValueInEuro As Double
        Dim TotTorsatraValueInUSD As Double
        Dim TotTorsatraValueInGBP As Double

        Dim TotSeeFrightCost As Double
        Dim TotAirFrieghtCost As Double
        Dim TotAirFrieghtCostTorsatra As Double
        Dim TotAirFrieghtCostFactory As Double

        Dim TotImportAirFrieghtCost As Double
        Dim TotDeliveryFrieghtCost As Double
        Dim TotSupplierTotal As Double
        Dim TotPOCost As Double
        Dim TotBuyerPOCost As Double
        Dim TotActualProfit As Double
        Dim TotBuyerActualProfit As Double
        Dim TotCustomClearance As Double
        Dim TotOtherCost As Double
        Dim AdjustValue As Double


        Dim TotalPrintCost As Double
        Dim TotTotalPrintCost As Double

        Dim TotalImpAccesoriesandImpairfreight As Double
        Dim TotTotalImpAccesoriesandImpairfreight As Double

        Dim TotalTestingDNandAirfreightandOthercharges As Double
        Dim TotTotalTestingDNandAirfreightandOthercharges As Double


        Dim TotalSeafreightanddelcharges As Double
        Dim TotTotalSeafreightanddelcharges As Double

        Dim TotalRoyalty As Double
        Dim TotTotalRoyalty As Double


        Dim TotalPOCostExcludingPrintandFactoryInvoicedPrice As Double
        Dim TotTotalPOCostExcludingPrintandFactoryInvoicedPrice As Double

        Dim TotalPOCostwithallcost As Double
        Dim TotTotalPOCostwithallcost As Double

        Dim TotalVatonTorsatraValue As Double
        Dim TotTotalVatonTorsatraValue As Double

        Dim TotTotalPurchaseAllowance As Double
        Dim TotalPurchaseAllowance As Double

        Dim DiscountonTorsatraValue As Double
        Dim TotDiscountonTorsatraValue As Double

        Dim TotTotalTorsatraValueinUSDincludingVATdeductingothercost As Double
        Dim TotalTorsatraValueinUSDincludingVATdeductingothercost As Double


        Dim TotTotalTorsatraValueinUSDexludingVATandothercost As Double
        Dim TotalTorsatraValueinUSDexludingVATandothercost As Double


        Dim TotalProfitincludingVAT As Double
        Dim TotTotalProfitincludingVAT As Double

        Dim TotalProfitexcludingVAT As Double
        Dim TotTotalProfitexcludingVAT As Double

    End Structure

#End Region

#Region "Commented Code"

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

#Region "Buttons Events"

#Region "Button Clear Click event Declaration"

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Call Clear()

    End Sub

#End Region

#End Region


#Region "Clear"

    Private Sub Clear()

    End Sub

#End Region

#Region "Buyer"

    ''' <summary>
    ''' The click builds a KeyEventArgs carrying F2 and passes it to the KeyDown handler, so the
    ''' mouse and the F2 key take the same path into BuyerHelp.
    ''' </summary>
    Private Sub LabelBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click

        Dim EventArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        TextBoxBuyer_KeyDown(sender, EventArgs)

    End Sub
    Private Sub TextBoxBuyer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyDown
        ' Enter and F2 both open the search. Any other key passes through, so the user can type a
        ' partial name that BuyerHelp then uses as its starting text.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            BuyerHelp()
        End If
    End Sub
    ''' <summary>
    ''' Opens the buyer search only while TextBoxBuyer.Tag is 0. A nonzero Tag means a buyer is
    ''' already chosen, so F2 does nothing until the box is emptied and TextBoxBuyer_KeyUp puts Tag
    ''' back to 0.
    ''' </summary>
    Private Sub BuyerHelp()

        Dim objclsGblSearch As clsGblSearch
        Dim Buyer As clsGblSearch.BuyerType

        If Val(TextBoxBuyer.Tag) <> 0 Then 'CHecking The Entered Key
            'Do nothing
        Else
            objclsGblSearch = New clsGblSearch

            Buyer = New clsGblSearch.BuyerType

            ' The trimmed box text seeds the search. On a confirmed pick the name goes to Text and
            ' the id to Tag, which is the value LoadGrid and CommercialInvoiceNoHelp filter on.
            Buyer = objclsGblSearch.BuyerHelp(Trim(TextBoxBuyer.Text), False, 0)
            ' Ret is False when nothing was picked. The box then keeps its typed text with Tag at
            ' 0, so that text alone does not narrow the report.
            If Buyer.Ret = True Then
                TextBoxBuyer.Text = Trim(Buyer.Buyer)
                TextBoxBuyer.Tag = Val(Buyer.BuyerId)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Emptying the box, even to blanks only, returns Tag to 0 and Text to an empty string. This is
    ''' what reopens the search, since BuyerHelp runs only while Tag is 0.
    ''' </summary>
    Private Sub TextBoxBuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyUp
        If Trim(TextBoxBuyer.Text) = "" Then
            TextBoxBuyer.Tag = 0
            TextBoxBuyer.Text = ""
        End If
    End Sub
#End Region

#Region "Factory"

    ''' <summary>
    ''' Same pattern as the buyer label: an F2 KeyEventArgs routes the click into the factory
    ''' search.
    ''' </summary>
    Private Sub LabelFactory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelFactory.Click
        Dim EventArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        TextBoxFactory_KeyDown(sender, EventArgs)
    End Sub

    Private Sub TextBoxFactory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            FactoryHelp()
        End If
    End Sub
    ''' <summary>
    ''' Same Tag rule as the buyer box: a chosen factory must be cleared from the box before another
    ''' can be picked. Any error from the search is shown as a message rather than raised.
    ''' </summary>
    Private Sub FactoryHelp()
        Dim objclsGblSearch As clsGblSearch
        Dim General As clsGblSearch.GenMasterType
        Dim Str As String


        If Val(TextBoxFactory.Tag) <> 0 Then
            'Do nothing
        Else

            objclsGblSearch = New clsGblSearch

            General = New clsGblSearch.GenMasterType

            Try
                ' Extra condition text handed to GeneralMaster, limiting the list to AccType
                ' values U and S. The window title and the trimmed box text are its other inputs.
                Str = " And AccType in ('U','S') "
                General = objclsGblSearch.GeneralMaster(Str, "Factory Selection Help", Trim(TextBoxFactory.Text))
                If General.Ret = True Then
                    TextBoxFactory.Text = Trim(General.AccName)
                    TextBoxFactory.Tag = Val(General.AccId)
                End If

            Catch ex As Exception

                ' The failure is reported and swallowed, so Text and Tag stay as they were before
                ' the search.
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Emptying the box drops the factory id, which removes the factory filter from the next load
    ''' and reopens FactoryHelp.
    ''' </summary>
    Private Sub TextBoxFactory_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyUp
        If Trim(TextBoxFactory.Text).Length = 0 Then
            TextBoxFactory.Tag = 0
            TextBoxFactory.Text = ""

        End If
    End Sub
#End Region

#Region "Inv no"
    ''' <summary>
    ''' A label click sends F2, not Enter, so it opens the invoice search but never starts a load.
    ''' Only Enter in the box can do both.
    ''' </summary>
    Private Sub labelInvNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labelInvNo.Click
        Dim EventArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        textBoxInvNo_KeyDown(sender, EventArgs)
    End Sub
    Private Sub textBoxInvNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textBoxInvNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CommercialInvoiceNoHelp()
            ' Enter also starts a load once an invoice id is held. CommercialInvoiceNoHelp skips
            ' its search when Tag is already set, so Enter on a box that already holds an invoice
            ' goes straight to ButtonLoad_Click.
            If e.KeyCode = Keys.Enter And Val(textBoxInvNo.Tag) > 0 Then
                ButtonLoad_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lists commercial invoices for the current company, narrowed by whichever factory and buyer
    ''' ids are already chosen. A pick fills both the invoice box and the buyer box, so choosing an
    ''' invoice also sets the buyer filter for the next load. The factory box is left as it was.
    ''' </summary>
    Private Sub CommercialInvoiceNoHelp()

        Dim objclsGblSearch As clsGblSearch
        Dim CommercialInvoiceType As clsGblSearch.CommercialInvoiceType
        Dim Str As String

        If Val(textBoxInvNo.Tag) <> 0 Then
            'Do nothing
        Else

            objclsGblSearch = New clsGblSearch

            CommercialInvoiceType = New clsGblSearch.CommercialInvoiceType
            ' Example: company 3 with factory 12 and no buyer gives the condition " And
            ' CI.Companyid=3 And CI.FactoryId=12".
            Str = " And CI.Companyid=" & Val(gblCompId)
            Try

                ' Factory and buyer narrow the invoice list only when already chosen, so picking
                ' them first shortens the list shown.
                If Val(TextBoxFactory.Tag) <> 0 Then
                    Str = Str & " And CI.FactoryId=" & Val(TextBoxFactory.Tag)
                End If

                If Val(TextBoxBuyer.Tag) <> 0 Then
                    Str = Str & " And CI.BuyerId=" & Val(TextBoxBuyer.Tag)
                End If
                CommercialInvoiceType = objclsGblSearch.CommercialInvoiceHelp(Trim(textBoxInvNo.Text), Str)
                If CommercialInvoiceType.Ret = True Then

                    ' This replaces any buyer already held in Tag, which BuyerHelp itself would
                    ' refuse to do while Tag is nonzero.
                    TextBoxBuyer.Text = Trim(CommercialInvoiceType.BUYER)
                    TextBoxBuyer.Tag = Val(CommercialInvoiceType.BUYERID)
                    textBoxInvNo.Text = Trim(CommercialInvoiceType.INVOICENO)
                    textBoxInvNo.Tag = Val(CommercialInvoiceType.INVOICEID)
                End If

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try


        End If
    End Sub
    ''' <summary>
    ''' Clearing the invoice box drops the invoice filter and lets CommercialInvoiceNoHelp search
    ''' again.
    ''' </summary>
    Private Sub textBoxInvNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textBoxInvNo.KeyUp
        If Trim(textBoxInvNo.Text).Length = 0 Then
            textBoxInvNo.Tag = 0
            textBoxInvNo.Text = ""
        End If
    End Sub
#End Region

#Region "Others"

#Region "Button Load"

    ''' <summary>
    ''' The single entry point to a load. The flag is set before LoadGrid and cleared in Finally, so
    ''' an exception escaping LoadGrid still leaves the button usable. A request that arrives during
    ''' DoEvents inside LoadGrid finds the flag set and returns at once.
    ''' </summary>
    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click

        If LoadRunning Then Exit Sub
        LoadRunning = True
        Try
            Call LoadGrid()
        Finally
            LoadRunning = False
        End Try
        ' Runs after every load started here, including LoadGrid's early exits and its caught
        ' errors, so the progress label is hidden whenever control returns.
        LblMessage.Text = ""
        LblMessage.Visible = False
        DateTimePickerYear.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds GridDetails from the stored procedure result. It assembles a condition string and
    ''' fetches the DataSet. It then nests loops over customers in table 2, invoices in table 0 and
    ''' the matching detail rows in table 1, and for each detail row it looks up per-piece costs in
    ''' table 3 and accessory rates in table 5. It is declared as a Function, but the caller uses it
    ''' only for what it does to the form.
    ''' </summary>
    Private Function LoadGrid()
        Dim strSQL As String = ""

        Dim Param(1) As Target.WovenServ.SqlParameter
        Param(0) = New Target.WovenServ.SqlParameter
        Param(1) = New Target.WovenServ.SqlParameter
        Dim ws As String
        Dim objSM As New Target.WovenServ.WovenService
        Dim xmldoc As New Xml.XmlDataDocument
        Dim XmlnodeLst As Xml.XmlNodeList
        Dim ds As New DataSet
        Dim Table As New DataTable


        Dim stra As String = ""
        Dim b As String = ""
        Dim strName As String = ""

        ' Shown before any work starts; the loop below keeps it visible and rewrites its text.
        LblMessage.Visible = True


        Try
            ' Emptying the grid first means every way out, including "Records not Found!" and a
            ' caught exception, leaves only rows added by this load.
            GridDetails.MaxRows = 0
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

            ' Company and invoice year always apply, and each other filter is added only when its
            ' Tag holds an id above 0. Example: with company 3, buyer 45 and factory 7 the string
            ' ends "And V.BuyerId = 45 And V.FactoryId = 7".
            strSQL = "V.CompanyId=" & Val(gblCompId) & "  and V.InvYear = " & Year(DateTimePickerYear.Value)

            If Val(TextBoxBuyer.Tag) > 0 Then
                strSQL = strSQL & " And V.BuyerId = " & TextBoxBuyer.Tag
            End If
            If Val(TextBoxFactory.Tag) > 0 Then
                strSQL = strSQL & " And V.FactoryId = " & TextBoxFactory.Tag
            End If
            ' The date range is ANDed with the year condition, so both must hold, and a range
            ' reaching outside the picked year yields only its part inside that year. Both ends
            ' pass through DtToYMD before being quoted.
            If checkBoxDate.Checked Then
                strSQL = strSQL & " and V.InvDate between '" & DtToYMD(DateTimePickerFrom.Value) & "' and '" & DtToYMD(DateTimePickerTo.Value) & "'"
            End If
            ' An invoice id narrows the load to that invoice. It combines with the buyer id, which
            ' the invoice search also fills in.
            If Val(textBoxInvNo.Tag) > 0 Then
                strSQL = strSQL & " And V.InvoiceId = " & textBoxInvNo.Tag
            End If


            ' The whole condition travels as one string in @StrCond rather than as separate typed
            ' values.
            Param(0).ParameterName = "@StrCond"
            Param(0).DbType = Target.WovenServ.DbType.String
            Param(0).Value = strSQL


            ' The service's DataSet comes back as XML, is parsed here and is turned into a DataSet
            ' again by cnvtToDs. The code below relies on table positions, not table names.
            ws = objSM.FillDatasetFromProcedure("ProcOrderSummaryReport", New Target.WovenServ.SqlParameter() {Param(0)}).OuterXml
            xmldoc.LoadXml(ws)
            ds = cnvtToDs(xmldoc)

            ' Fewer than three tables is treated as an empty result. The grid was already emptied
            ' above, so the message is the only outcome.
            If ds.Tables.Count < 3 Then
                MsgBox("Records not Found!", MsgBoxStyle.Information, Me.Text)

                GridDetails.MaxRows = 0
                LblMessage.Visible = False
                Exit Function
            End If

            ' Working variables for the cost pass. The per-piece rates and per-row totals listed
            ' further down are reset for each detail row. Accumulators left out of that reset,
            ' such as PrintTotalCost, TotalRoyaltyUSD and TotalErrorAmount, keep adding across the
            ' whole load.
            Dim ExitFlag As Boolean = False
            Dim ContractNo As String = ""
            Dim OrderNo As String = ""
            Dim Customer As String = ""
            Dim Brand As String = ""

            Dim InvoiceValueinEuro As Decimal = 0
            Dim InvoiceValueinGBP As Decimal = 0
            Dim DValue2 As Decimal = 0
            Dim DValue3 As Decimal = 0
            Dim DValue10 As Decimal = 0
            Dim DValue11 As Decimal = 0
            Dim TotlValue As Decimal = 0

            Dim PerPcsValue5 As Decimal = 0
            Dim PerPcsValue6 As Decimal = 0

            Dim PerPcsSeaF As Decimal = 0
            Dim SeaFAmount As Decimal = 0

            Dim PerPcsDeliveryF As Decimal = 0
            Dim DeliveryFAmount As Decimal = 0

            Dim PerPcsAirF As Decimal = 0
            Dim AirFAmount As Decimal = 0

            Dim TotalValue As Decimal = 0


            Dim perPcsPrintCost As Decimal = 0
            Dim TotalPrintCost As Decimal = 0

            Dim ImportAirFrieghtRate As Decimal = 0
            Dim ImportAirFrieghtAmt As Decimal = 0

            Dim Reprocessing As Decimal = 0
            Dim WashCost As Decimal = 0
            Dim StitchCost As Decimal = 0
            Dim FuserCost As Decimal = 0

            Dim TotalAir As Decimal = 0
            Dim TotalAirTorsatra As Decimal = 0
            Dim TotalAirFactory As Decimal = 0
            Dim TotalSeaF As Decimal = 0
            Dim TotalDeliveryF As Decimal = 0
            Dim TotalPrintCostb As Decimal = 0

            Dim PerPcsCustomClearance As Decimal = 0
            Dim CustomClearance As Decimal = 0
            Dim GrandCustomClearance As Decimal = 0
            Dim PerPcsOtherCost As Decimal = 0
            Dim OtherCost As Decimal = 0
            Dim TotalOtherCost As Decimal = 0
            Dim GrandOtherCost As Decimal = 0
            Dim FactoryINVpricewithAdjvalue As Decimal = 0
            Dim FactoryINVprice As Decimal = 0
            Dim POCostExcludingPprintandFactoryInvoicedPrice As Decimal = 0
            Dim TotalPOCostTotalPOcostwithallcost As Decimal = 0
            Dim PerPcsValue9 As Decimal = 0
            Dim PerPcsValue10 As Decimal = 0
            Dim PerPcsValue11 As Decimal = 0
            Dim PerPcsValue8_2 As Decimal = 0
            Dim TotalTorsatraValueinUSDincludingVATdeductingothercost As Decimal = 0
            Dim TotalProfit As Decimal = 0

            Dim InvNo As String = ""

            Dim TotalTestingCost As Decimal = 0
            Dim PerPcsTestingCost As Decimal = 0
            Dim PerPcsVATOfPODumpValue As Decimal = 0
            Dim TotalVATOfPODumpValue As Decimal = 0
            Dim PerPcsPurchaseAllowance As Decimal = 0
            Dim TotalPurchaseAllowance As Decimal = 0
            Dim PerPcsTotalamount As Decimal = 0
            Dim Totalamount As Decimal = 0
            Dim PerpcsImpactcesories As Decimal = 0
            Dim TotalImpActcesories As Decimal = 0

            Dim PerPcsRoyalty As Decimal = 0
            Dim TotalRoyalty As Decimal = 0

            Dim TotalImpActcesoriesAndImpFrieght As Decimal = 0
            Dim PerPcsimpFr As Decimal = 0
            Dim TotalimpFr As Decimal = 0
            Dim GrandTotalimpFr As Decimal = 0
            Dim PerpcsTotalSeaF As Decimal = 0
            Dim PerpcsTotalDe As Decimal = 0
            Dim InvValueinUSD As Decimal = 0
            Dim OtherCostPercentage As Decimal = 0
            Dim CMTAmount As Decimal = 0
            Dim CMTPerPcs As Decimal = 0

            Dim TotalPOCost As Decimal = 0
            Dim PerPcsTotalPOCost As Decimal = 0

            Dim TotalPOActualValue As Decimal = 0
            Dim PerPcsActualvalue As Decimal = 0

            Dim TotalRoyaltyUSD As Decimal = 0
            Dim PerPcsRoyaltyUSD As Decimal = 0

            Dim TotalCustomClearance As Decimal = 0
            Dim TotalFreight As Decimal = 0
            Dim TotalDeliveryFreight As Decimal = 0

            Dim PrintTotalCost As Decimal = 0
            Dim PerPcsPrintTotalCost As Decimal = 0

            Dim TotalTestingDNandAirfreightandOthercharges As Decimal = 0
            Dim PerTotalTestingAccesories As Decimal = 0

            Dim PerPcsErrorCost As Decimal = 0
            Dim PerPcsErrorAmount As Decimal = 0
            Dim TotalErrorAmount As Decimal = 0

            ' MaxCols comes from the last layout constant, so the grid width follows the COL list.
            GridDetails.MaxCols = COLREMARKS

            ' One pass per customer in table 2. Rows therefore come out grouped by customer, and
            ' within a customer in the order of table 0's invoices. A detail row whose customer is
            ' missing from table 2 is never shown.
            For i As Integer = 0 To ds.Tables(2).Rows.Count - 1

                Dim dsSubTable() As DataRow

                ' Single quotes in the customer name are doubled because DataTable.Select parses
                ' its filter as an expression with quoted string literals; A'B becomes A''B.
                dsSubTable = ds.Tables(1).Select("Customer= '" & Replace(ds.Tables(2).Rows(i).Item("Customer").ToString, "'", "''") & "' ")

                ' Every invoice in table 0 is tried for each customer. A pair with no detail rows
                ' is skipped by the length check.
                For j As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    With GridDetails
                        ' DoEvents lets the form repaint the progress label and respond to input
                        ' during a long load. That input is why ButtonLoad_Click guards with
                        ' LoadRunning.
                        System.Windows.Forms.Application.DoEvents()
                        LblMessage.Visible = True
                        LblMessage.Text = "Loading Data " & j.ToString & " of " & GridDetails.MaxRows.ToString & vbCrLf & "       Please Wait..."

                        ' Detail rows are chosen by invoice id and customer together, so each
                        ' customer and invoice pair gets its own rows within that customer's
                        ' group.
                        dsSubTable = ds.Tables(1).Select("InvoiceId= '" & ds.Tables(0).Rows(j).Item("InvoiceId") & "' and Customer= '" & Replace(ds.Tables(2).Rows(i).Item("Customer").ToString, "'", "''") & "' ")

                        If dsSubTable.Length > 0 Then
                            ExitFlag = True


                            ' One grid row per matching detail row. MaxRows is raised to append
                            ' the row, and Row makes it current before any cell is written.
                            For k As Integer = 0 To dsSubTable.Length - 1
                                '''''''********************************
                                '''''''FirstRow Printing Starts Here

                                .MaxRows = .MaxRows + 1
                                .Row = GridDetails.MaxRows

                                .Col = COLContractNo
                                ' Text columns are copied trimmed and set to static text, so the
                                ' user cannot edit them in the grid.
                                .Text = Trim(dsSubTable(k).Item("ContractNo"))

                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                ' InvNo is kept from this detail row and is the key used below to
                                ' find its lines in tables 3 and 5.
                                InvNo = Trim(dsSubTable(k).Item("InvNo"))
                                .Col = COLOrderQty
                                .Text = Trim(dsSubTable(k).Item("OrderQty"))
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText

                                .Col = COLFactory
                                .Text = Trim(dsSubTable(k).Item("Factory"))
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText

                                .Col = COLStyleNo
                                .Text = Trim(dsSubTable(k).Item("StyleNo"))
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText

                                ' Sets the width of column 3, the factory column. Width belongs to
                                ' the column, so repeating this on every row changes nothing after
                                ' the first time.
                                .set_ColWidth(3, 17)

                                .Col = COLDescription
                                .Text = Trim(dsSubTable(k).Item("Description"))
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                Customer = Trim(dsSubTable(k).Item("Customer"))

                                .Col = COLFabric
                                .Text = Trim(dsSubTable(k).Item("Fabric"))
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText


                                .Col = COLFinalfactoryprice
                                ' Numeric columns pass through Val and print with two decimals, so
                                ' a stored 7.5 shows as 7.50. Each cell stays static text,
                                ' right-aligned, rather than a numeric cell type.
                                .Text = Val(dsSubTable(k).Item("Finalfactoryprice")).ToString("F2")

                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLFactoryInvoicePrice
                                .Text = Val(dsSubTable(k).Item("FactoryInvoiceprice")).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLBUYERPRICE
                                .Text = Val(dsSubTable(k).Item("BUYERPRICE")).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLExchRATE
                                .Text = Val(dsSubTable(k).Item("ExRate")).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLBUYERPRICEINUSD
                                .Text = Val(dsSubTable(k).Item("BUYERPRICEINUSD")).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLMARGIN
                                .Text = Val(dsSubTable(k).Item("MARGIN")).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLNETMARGINPer
                                .Text = Val(dsSubTable(k).Item("NETMARGINPER")).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLFACTORYVALUE
                                .Text = Val(dsSubTable(k).Item("FACTORYVALUE")).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLFINALFACTORYVALUE
                                .Text = Val(dsSubTable(k).Item("FINALFACTORYVALUE")).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight


                                ' The COLPADMAVALUEIN columns are filled from the
                                ' TorsatraInvValueIn fields of the same currency.
                                .Col = COLPADMAVALUEINUSD
                                .Text = Val(dsSubTable(k).Item("TorsatraInvValueInUSD")).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLPADMAVALUEINEURO
                                .Text = Val(dsSubTable(k).Item("TorsatraInvValueInEuro")).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLPADMAVALUEINGBP
                                .Text = Val(dsSubTable(k).Item("TorsatraInvValueInGBP")).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight


                                .Col = COLBUYERDELIVERYDATE
                                ' Delivery date, shipment mode, invoice number and remarks are
                                ' copied as trimmed text. No cell type or alignment is set for
                                ' them here.
                                .Text = Trim(dsSubTable(k).Item("BUYERDELIVERYDATE"))
                                .Col = COLSHIPMENTMODE
                                .Text = Trim(dsSubTable(k).Item("SHIPMENTMODE"))
                                .Col = COLPADMAINVOICENUMBER
                                .Text = Trim(dsSubTable(k).Item("TorsatraInvoiceNo"))
                                .Col = COLREMARKS
                                .Text = Trim(dsSubTable(k).Item("REMARKS"))

                                '''''''FirstRow Printing Ends Here
                                '''''''********************************

                                ExitFlag = False
                                ' Per-row reset before the cost tables are scanned. Each grid row
                                ' starts its per-piece columns at 0 and shows 0.00 wherever no
                                ' cost line matches its InvNo.
                                TotalAirTorsatra = 0
                                TotalAirFactory = 0
                                GrandTotalimpFr = 0
                                TotalDeliveryFreight = 0
                                TotalFreight = 0
                                GrandCustomClearance = 0
                                GrandOtherCost = 0
                                TotalSeaF = 0
                                TotalimpFr = 0
                                TotalDeliveryF = 0
                                TotalAir = 0
                                ImportAirFrieghtAmt = 0
                                TotalCustomClearance = 0
                                TotalOtherCost = 0
                                perPcsPrintCost = 0
                                PerpcsImpactcesories = 0
                                PerPcsTestingCost = 0
                                PerPcsOtherCost = 0
                                PerPcsSeaF = 0
                                PerPcsDeliveryF = 0
                                PerPcsRoyalty = 0

                                ' Table 3 holds cost lines keyed by InvNo and ProcessType and is
                                ' scanned in full for every grid row. For each type, the last
                                ' matching line sets the per-piece rate and its TotalAmount is
                                ' added to that type's total.
                                If ds.Tables.Count > 3 Then
                                    For l As Integer = 0 To ds.Tables(3).Rows.Count - 1
                                        ' The match uses the trimmed InvNo from the detail row, so
                                        ' a cost line whose InvNo carries surrounding spaces does
                                        ' not match.
                                        If Trim(InvNo) = ds.Tables(3).Rows(l).Item("InvNo") Then
                                            ' ProcessType must equal one of these literal names
                                            ' exactly; a line with any other value adds to
                                            ' nothing. Export air freight, custom clearance and
                                            ' debit note values are gathered, but the grid has no
                                            ' column for them.
                                            If ds.Tables(3).Rows(l).Item("ProcessType") = "Export Air Freight" Then
                                                PerPcsAirF = Val(ds.Tables(3).Rows(l).Item("PerPcsRate"))
                                                AirFAmount = Val(ds.Tables(3).Rows(l).Item("TotalAmount"))
                                                TotalAir = TotalAir + Val(AirFAmount)
                                            End If
                                            If ds.Tables(3).Rows(l).Item("ProcessType") = "Import Air Freight" Then
                                                ImportAirFrieghtRate = Val(ds.Tables(3).Rows(l).Item("PerPcsRate"))
                                                ImportAirFrieghtAmt = Val(ds.Tables(3).Rows(l).Item("TotalAmount"))
                                                TotalimpFr = TotalimpFr + Val(ImportAirFrieghtAmt)
                                                GrandTotalimpFr = GrandTotalimpFr + TotalimpFr
                                            End If
                                            If ds.Tables(3).Rows(l).Item("ProcessType") = "Delivery Charges" Then
                                                PerPcsDeliveryF = Val(ds.Tables(3).Rows(l).Item("PerPcsRate"))
                                                DeliveryFAmount = Val(ds.Tables(3).Rows(l).Item("TotalAmount"))
                                                TotalDeliveryF = TotalDeliveryF + Val(DeliveryFAmount)
                                                TotalDeliveryFreight = TotalDeliveryFreight + TotalDeliveryF
                                            End If
                                            If ds.Tables(3).Rows(l).Item("ProcessType") = "Sea Freight" Then
                                                PerPcsSeaF = Val(ds.Tables(3).Rows(l).Item("PerPcsRate"))
                                                SeaFAmount = Val(ds.Tables(3).Rows(l).Item("TotalAmount"))
                                                TotalSeaF = TotalSeaF + Val(SeaFAmount)
                                                TotalFreight = TotalFreight + TotalSeaF
                                            End If
                                            If ds.Tables(3).Rows(l).Item("ProcessType") = "Custom CLR" Then
                                                PerPcsCustomClearance = Val(ds.Tables(3).Rows(l).Item("PerPcsRate"))
                                                CustomClearance = Val(ds.Tables(3).Rows(l).Item("TotalAmount"))
                                                TotalCustomClearance = TotalCustomClearance + Val(CustomClearance)
                                                GrandCustomClearance = GrandCustomClearance + TotalCustomClearance
                                            End If
                                            If ds.Tables(3).Rows(l).Item("ProcessType") = "Others" Then
                                                PerPcsOtherCost = Val(ds.Tables(3).Rows(l).Item("PerPcsRate"))
                                                OtherCost = Val(ds.Tables(3).Rows(l).Item("TotalAmount"))
                                                TotalOtherCost = TotalOtherCost + Val(OtherCost)
                                                GrandOtherCost = GrandOtherCost + TotalOtherCost
                                            End If
                                            If ds.Tables(3).Rows(l).Item("ProcessType") = "Factory" Then
                                            End If
                                            If ds.Tables(3).Rows(l).Item("ProcessType") = "Printing" Then
                                                ' TotalPrintCost is reused here for this single
                                                ' line's amount, while PrintTotalCost carries the
                                                ' running sum.
                                                perPcsPrintCost = Val(ds.Tables(3).Rows(l).Item("PerPcsRate"))
                                                TotalPrintCost = Val(ds.Tables(3).Rows(l).Item("TotalAmount"))
                                                PrintTotalCost = PrintTotalCost + Val(TotalPrintCost)
                                            End If
                                            If ds.Tables(3).Rows(l).Item("ProcessType") = "Royalty" Then
                                                PerPcsRoyalty = Val(ds.Tables(3).Rows(l).Item("PerPcsRate"))
                                                TotalRoyalty = Val(ds.Tables(3).Rows(l).Item("TotalAmount"))
                                                TotalRoyaltyUSD = TotalRoyaltyUSD + Val(TotalRoyalty)
                                            End If
                                            If ds.Tables(3).Rows(l).Item("ProcessType") = "Testing" Then
                                                PerPcsTestingCost = Val(ds.Tables(3).Rows(l).Item("PerPcsRate"))
                                                TotalTestingCost = Val(ds.Tables(3).Rows(l).Item("TotalAmount"))
                                                TotalTestingDNandAirfreightandOthercharges = TotalTestingDNandAirfreightandOthercharges + Val(TotalTestingCost)
                                            End If
                                            If ds.Tables(3).Rows(l).Item("ProcessType") = "Debit Note" Then
                                                PerPcsErrorCost = Val(ds.Tables(3).Rows(l).Item("PerPcsRate"))
                                                PerPcsErrorAmount = Val(ds.Tables(3).Rows(l).Item("TotalAmount"))
                                                ' Debit Note amounts build up in TotalErrorAmount
                                                ' over the whole load, since that variable is not
                                                ' part of the per-row reset.
                                                TotalErrorAmount = TotalErrorAmount + Val(PerPcsErrorAmount)
                                            End If
                                        End If
                                    Next
                                End If

                                ' Table 5 holds trim lines. Only a TrimType equal to the literal
                                ' "Acessories", spelled as written, sets the imported accessories
                                ' rate.
                                If ds.Tables.Count > 5 Then
                                    For m As Integer = 0 To ds.Tables(5).Rows.Count - 1
                                        If Trim(InvNo) = ds.Tables(5).Rows(m).Item("InvNo") Then
                                            If ds.Tables(5).Rows(m).Item("TrimType") = "Acessories" Then
                                                PerpcsImpactcesories = Val(ds.Tables(5).Rows(m).Item("PerPcsRate"))
                                                TotalImpActcesories = Val(ds.Tables(5).Rows(m).Item("TotalAmount"))
                                                ' When several Acessories lines match, the last one
                                                ' wins: it sets the rate, and its amount replaces
                                                ' any earlier value in
                                                ' TotalImpActcesoriesAndImpFrieght.
                                                TotalImpActcesoriesAndImpFrieght = Val(TotalImpActcesories)
                                            End If
                                        End If
                                    Next
                                End If

                                ' The cost columns hold per-piece values, not totals, so every
                                ' grid row with the same InvNo shows the same rates. Example: a
                                ' Printing line with PerPcsRate 0.35 shows 0.35 in column 8 on
                                ' each such row.
                                .Col = COLTotalPrintCost
                                .Text = Val(perPcsPrintCost).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLTotalImportedAccessoriesCost
                                .Text = Val(PerpcsImpactcesories).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLTotalTestingAndInspectionCost
                                .Text = Val(PerPcsTestingCost).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLTotalFitPhotoOekoTexothersCost
                                .Text = Val(PerPcsOtherCost).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLTotalLicenseCost
                                .Text = Val(0).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLTotalSeaAirFreightAndHandlingChargesCost
                                ' The sea freight rate fills the sea/air freight column, and the
                                ' delivery charges rate fills the road transport column below it.
                                .Text = Val(PerPcsSeaF).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLTotalRoadTransportost
                                .Text = Val(PerPcsDeliveryF).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLROYALTYPRICE
                                .Text = Val(PerPcsRoyalty).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLPerOFROYALTYPAID
                                .Text = Val(0).ToString("F2")
                                .CellType = FPSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            Next
                        End If
                    End With

                Next j

                ' Cleared after each customer; the next customer's invoice pass makes it visible
                ' again.
                LblMessage.Text = ""
                LblMessage.Visible = False


            Next i
        Catch ex As Exception
            ' Any failure, such as a column name missing from a returned table, is shown as a
            ' message. Rows written before it stay in the grid, and ButtonLoad_Click still clears
            ' LoadRunning and hides the label.
            MsgBox(ex.Message, MsgBoxStyle.Information + _
                MsgBoxStyle.OKOnly, MyBase.Text)
            Exit Function
        End Try

    End Function

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Close()
    End Sub

#End Region


#End Region

    ''' <summary>
    ''' Export_To_Excel handles its own exceptions, so this handler is reached only by errors that
    ''' escape that handling. It then opens the file at HtmlFilePath_For_Write_FileName with its
    ''' default program.
    ''' </summary>
    Private Sub ButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExcel.Click

        Try

            Call Export_To_Excel()

        Catch ex As Exception

            System.Diagnostics.Process.Start(HtmlFilePath_For_Write_FileName)

            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' The export works in an order that matters. The header is built, the grid is written to the
    ''' summary file, that file is read back, and the file is then overwritten with header and grid
    ''' inside one html element. The reader and its stream must be closed before FileWrite reopens
    ''' the same path, or the rewrite would meet a sharing conflict.
    ''' </summary>
    Private Sub Export_To_Excel()


        Try

            Dim strCompany As String
            ' Rep returns its HTML untyped, so CStr turns it into the String that heads the file.
            strCompany = CStr(Rep())

            ' The range starts at column 0 and row 0 so the spread's headers export with the
            ' cells, up to the current MaxCols and MaxRows.
            Dim ret As Boolean = GridDetails.ExportRangeToHTML(0, 0, GridDetails.MaxCols, GridDetails.MaxRows, HtmlFilePath_For_Write_Summary_FileName, False, "")

            '' Reading the  HTML  file starts here...  

            Dim fsCmp As FileStream = New FileStream(HtmlFilePath_For_Write_Summary_FileName, FileMode.Open)

            Dim srCmp As StreamReader = New StreamReader(fsCmp)

            Dim strDet As String = srCmp.ReadToEnd()

            srCmp.Close()

            fsCmp.Close()

            '' Reading the  HTML  file Ends here...

            strCompany = "<html>" & strCompany & strDet & "</html>"

            ' The exported grid HTML is placed after the header unchanged, and the combined text
            ' replaces the file's contents.
            FileWrite(strCompany, HtmlFilePath_For_Write_Summary_FileName)

            ' Excel.exe is started with the file path as its argument, so Excel must be reachable
            ' under that name for the export to open.
            System.Diagnostics.Process.Start("Excel.exe", HtmlFilePath_For_Write_Summary_FileName)

        Catch Ex As Exception

            ' A locked file, such as an earlier export still open in Excel, is recognised by this
            ' message text and reported briefly. Any other error is shown in full, stack trace
            ' included.
            If Ex.Message.Contains("it is being used by another process.") Then
                MsgBox("Excel Sheet Already Openned in this Name.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, Me.Text)
                Exit Sub
            Else
                MsgBox(Ex.ToString, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, Me.Text)
            End If


            Exit Sub
        End Try


    End Sub


#Region "Writing HTML File "

    ''' <summary>
    ''' Writes str to FilePath, creating the file or truncating an existing one. StreamWriter's
    ''' default encoding is UTF-8, and closing the writer flushes the text before the underlying
    ''' stream is closed.
    ''' </summary>
    Function FileWrite(ByVal str As String, ByVal FilePath As String)

        Dim fileStreamWriter As New System.IO.FileStream( _
            FilePath, System.IO.FileMode.Create)

        Dim streamWriter As New System.IO.StreamWriter(fileStreamWriter)

        streamWriter.Write(str)
        streamWriter.Close()
        fileStreamWriter.Close()
    End Function

#Region "Declaring Header Reports "

    ''' <summary>
    ''' Builds the HTML header for the export from the current form values. It holds a title row, a
    ''' row stamped with the current time, then a bordered row listing the year, the optional
    ''' invoice-date range, the buyer, the factory and the invoice number. Box text is used rather
    ''' than Tag ids, so the header shows whatever is typed even when no record was picked.
    ''' </summary>
    Function Rep()

        Dim str As String
        Dim strCategory As String
        Dim SB As New StringBuilder
        Dim FVquery As String
        Dim year As String


        ' Taken from the year picker, the same value LoadGrid turns into the InvYear condition.
        year = CStr(DateTimePickerYear.Value.Year)

        str = Trim(TextBoxBuyer.Text)
        strCategory = Trim(TextBoxFactory.Text)

        ' The title table has no border, and Colspan 12 centres the title across a twelve-column
        ' span.
        SB.Append("<Table width=1000 border=0 CellSpacing  = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>")
        SB.Append("<br>")
        SB.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        SB.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Order Summary Report  &nbsp;</FONT></td>")
        SB.Append("</tr>")

        SB.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        SB.Append("<td>&nbsp;</td>")
        SB.Append("<td>&nbsp;</td>")
        SB.Append("<td>&nbsp;</td>")
        SB.Append("<td>&nbsp;</td>")
        SB.Append("<td>&nbsp;</td>")
        SB.Append("<td>&nbsp;</td>")
        SB.Append("<td>&nbsp;</td>")
        SB.Append("<td>&nbsp;</td>")
        ' Uses dd/MM/yyyy HH:mm with a 24-hour clock, so 9:05 in the evening prints as 21:05.
        SB.Append("<td Colspan=10 Align=Right><B><Font Face=Verdana size=0.25>&nbsp; Date :" & Format(Now, "dd/MM/yyyy HH:mm") & "  &nbsp;</FONT></td>")
        SB.Append("</tr>")
        SB.Append("<br>")

        SB.Append("</table>")
        ' The second table is bordered and carries every filter cell in its single row.
        SB.Append("<Table width=1000 border=1 CellSpacing  = 0>")
        SB.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        SB.Append("<td Colspan=2><B><Font Face=Verdana size=1>Year</Font></td>")
        SB.Append("<td >&nbsp;" & year & "</td>")

        ' The date cells appear only while the date filter is on, matching the condition LoadGrid
        ' adds. The picker dates become text through Trim.
        If checkBoxDate.Checked Then
            SB.Append("<td Colspan=4><B><Font Face=Verdana size=1>Invoice Date From : </Font></b>" & Trim((DateTimePickerFrom.Value.Date)) & "<b><Font Face=Verdana size=1>&nbsp;&nbsp;To</font></B> : " & Trim((DateTimePickerTo.Value.Date)) & " </td>")
        End If


        ' Buyer, factory and invoice number cells are always written; a label with empty text
        ' leaves only the non-breaking space after it.
        SB.Append("<td Colspan=1><B><Font Face=Verdana size=1>Buyer</Font></td>")
        SB.Append("<td Colspan=4>&nbsp;" & str & "</td>")
        SB.Append("<td Colspan=1><B><Font Face=Verdana size=1>Factory</Font></td>")
        SB.Append("<td Colspan=5>&nbsp;" & strCategory & "</td>")
        SB.Append("<td Colspan=1><B><Font Face=Verdana size=1>Invoice No</Font></td>")
        SB.Append("<td Colspan=2>&nbsp;" & Trim(textBoxInvNo.Text) & "</td>")
        SB.Append("</tr>")

        SB.Append("<br>")
        SB.Append("<br>")
        SB.Append("</table>")

        SB.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        SB.Append("<td Colspan=3>&nbsp;</td>")

        SB.Append("<td Colspan=4>&nbsp;</td>")

        SB.Append("</tr>")

        Return SB.ToString

    End Function

#End Region

#End Region

End Class
