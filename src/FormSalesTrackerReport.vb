' Builds a yearly sales report on a three-sheet spread grid and can export the active sheet to
' Excel through an HTML file. Buyer, factory and invoice boxes are filled through lookup dialogs,
' and each chosen id is stored in that box's Tag. LoadGrid turns the non-zero Tags, the year, an
' optional invoice date range and the company id into one condition string for ProcSalesTracker.
' Sheet 1 gets one row per invoice plus a totals row, and the invoice ids gathered while filling
' it go to Load_Shipped_OrderDetails, which fills sheet 3. Double-clicking a sheet 1 row fills
' sheet 2 for that one invoice, and Export_To_Excel writes the active sheet's HTML beneath a
' header built by Rep.
Imports System.IO
Imports System.Text
Imports Target.WovenServ

Public Class FormSalesTrackerReport

    ''' <summary>
    ''' Column indexes for sheet 1, the invoice summary. They start at 1 because row 0 is the header
    ''' row, which the Load handler writes to with SetText.
    ''' </summary>
    Const COLINVNO = 1
    Const COLINVDATE = 2
    Const COLBUYER = 3
    Const COLSHIPQTY = 4
    Const COLCURRENCY = 5
    Const COLINVOICEVALUEIN_USD = 6
    Const COLINVOICEVALUEIN_EURO = 7
    Const COLINVOICEVALUEIN_GBP = 8
    Const COLTOTALCORTONS = 9
    Const COLFACTORY = 10
    Const COLLCNO = 11

    'Shipment Details - Invoice Base
    Const COLS2_InvoiceNo = 1
    Const COLS2_IPono_Style = 2
    Const COLS2_OrderNo = 3
    Const COLS2_OrderDate = 4
    Const COLS2_ArtNo_ModelNo = 5
    Const COLS2_SHippedQty = 6
    Const COLS2_BuyerPrice = 7
    Const COLS2_Currency = 8
    Const COLS2_InvoiceValue = 9

    'Shipment Details - Order Base
    Const COLS3_InvoiceNo = 1
    ''' <summary>
    ''' Sheet 3 uses the sheet 2 columns with a buyer column inserted at 2 and a ship date at 7,
    ''' which shifts the later indexes. It also adds an exchange rate and a USD value at the end.
    ''' </summary>
    Const COLS3_Buyer = 2
    Const COLS3_IPono_Style = 3
    Const COLS3_OrderNo = 4
    Const COLS3_OrderDate = 5
    Const COLS3_ArtNo_ModelNo = 6
    Const COLS3_BuyerShipDate = 7
    Const COLS3_SHippedQty = 8
    Const COLS3_BuyerPrice = 9
    Const COLS3_Currency = 10
    Const COLS3_InvoiceValue = 11
    Const COLS3_ExchangeRate = 12
    Const COLS3_InvoiceValue_in_USD = 13

    ''' <summary>
    ''' Running totals for the report. LoadGrid zeroes every field before each load, but it sums and
    ''' shows only ShippedQty and the three InvoiceValueIn fields, and it zeroes those three again
    ''' right after the totals row is written.
    ''' </summary>
    Public Structure GrandTotalColumns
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
        Dim ShippedQty As Double
    End Structure
    ''' <summary>
    ''' Held at form level, and only LoadGrid reads or writes it.
    ''' </summary>
    Dim GrandTotalFld As GrandTotalColumns


    ''' <summary>
    ''' Clicking the label acts like pressing F2 in the buyer box and opens the same lookup.
    ''' </summary>
    Private Sub LabelBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click

        Dim ekey As New KeyEventArgs(Keys.F2)
        TextBoxBuyer_KeyDown(sender, ekey)


    End Sub

    Private Sub TextBoxBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyDown

        ' A non-zero Tag means a buyer is already chosen, so the lookup is skipped. The KeyUp
        ' handler resets the Tag to 0 once the box is emptied, which lets the lookup open again.
        If Val(TextBoxBuyer.Tag) Then
        Else
            Dim ClsFormBuyerType As New clsGblSearch
            Dim BuyerFld As New clsGblSearch.BuyerType
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
                BuyerFld = ClsFormBuyerType.BuyerHelp(Trim(TextBoxBuyer.Text), False, 0)
                ' On a confirmed pick, the name goes to Text and the numeric id goes to Tag.
                ' LoadGrid and CommercialInvoiceNoHelp read only the Tag, so typing a name by hand
                ' does not filter anything.
                If BuyerFld.Ret Then
                    TextBoxBuyer.Text = Trim(BuyerFld.Buyer)
                    TextBoxBuyer.Tag = Val(BuyerFld.BuyerId)
                    ' Focus moves to the factory box only when that box is enabled.
                    If TextBoxFactory.Enabled Then TextBoxFactory.Focus()
                End If
            End If
        End If

    End Sub

    Private Sub TextBoxBuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyUp
        ' Clearing the text also clears the chosen id, so the next load drops the buyer filter
        ' instead of using an id that no longer matches the box.
        If Trim(TextBoxBuyer.Text).Length = 0 Then
            TextBoxBuyer.Tag = 0
        End If
    End Sub

    Private Sub LabelFactory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelFactory.Click
        Dim ekey As New KeyEventArgs(Keys.F2)
        TextBoxFactory_KeyDown(sender, ekey)

    End Sub

    Private Sub TextBoxFactory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyDown
        ' No Tag check guards this lookup, unlike the buyer box, so Enter or F2 opens it even when
        ' a factory is already chosen.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then FactoryHelp()
    End Sub

    Private Sub FactoryHelp()
        Dim ClsFactory As New clsGblSearch
        Dim FactoryFld As New clsGblSearch.FactoryType1
        Try
            ' The extra condition limits the list to rows whose ACCTYPE is U or S. The text typed
            ' so far is passed as the search seed.
            FactoryFld = ClsFactory.FactoryHelp(Trim(TextBoxFactory.Text), _
                                                    " AND ACCTYPE in ('U','S') ", _
                                                   "Factory Selection")
            If FactoryFld.Ret Then
                TextBoxFactory.Text = Trim(FactoryFld.FactoryName)
                TextBoxFactory.Tag = Val(FactoryFld.FactoryId)
            End If
        Catch excep As Exception
            ' If the lookup throws, the message is shown and the box keeps its previous text and
            ' Tag.
            MsgBox(excep.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub TextBoxFactory_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyUp
        ' Same reset as the buyer box, so an emptied factory box no longer filters the load.
        If Trim(TextBoxFactory.Text).Length = 0 Then
            TextBoxFactory.Tag = 0
        End If
    End Sub

    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        ' Focus returns to the year picker whether the load succeeded or reported an error,
        ' because LoadGrid catches its own exceptions.
        LoadGrid()
        DateTimePickerYear.Focus()
    End Sub
    ''' <summary>
    ''' Has no declared return type and no Return statement, so callers use it only for its effect
    ''' on the grid, the totals and ButtonExcel. Any exception is reported in a message box and
    ''' stops the load at that point.
    ''' </summary>
    Private Function LoadGrid()
        Dim StrCond As String = ""
        Dim ws As New WovenService
        Dim paraSpName As New SqlParameter
        Dim paraStrCond As New SqlParameter

        Dim xd As New Xml.XmlDataDocument
        Dim xmlstr As String
        Dim DsShipmentTracker As New DataSet

        Dim Parameters() As SqlParameter
        Dim StrInvoiceId As String = ""
        Dim StrFactoryId As String = ""
        Dim StrBuyerId As String = ""

        Try
            ' Sheets 1, 2 and 3 are emptied first, so an empty or failed load shows no rows from
            ' the last one.
            GridShipmentTracker.Sheet = 1
            GridShipmentTracker.ActiveSheet = 1
            GridShipmentTracker.MaxRows = 0

            GridShipmentTracker.Sheet = 3
            GridShipmentTracker.ActiveSheet = 3
            GridShipmentTracker.MaxRows = 0

            ' Sheet 2 is cleared last, so sheet 2 is the current sheet if the load exits early at
            ' the record check.
            GridShipmentTracker.Sheet = 2
            GridShipmentTracker.ActiveSheet = 2
            GridShipmentTracker.MaxRows = 0

            ' The totals are zeroed here so that a second load does not add onto the first load's
            ' sums.
            GrandTotalFld.ActualFactoryValue = 0
            GrandTotalFld.Comminsion = 0
            GrandTotalFld.Deliverycost = 0
            GrandTotalFld.FaightAmount = 0
            GrandTotalFld.InvoiceValueInEuro = 0
            GrandTotalFld.InvoiceValueInGBP = 0
            GrandTotalFld.InvoiceValueInUSD = 0
            GrandTotalFld.NoOfPcs = 0
            GrandTotalFld.TorsatraValueInEuro = 0
            GrandTotalFld.TorsatraValueInGBP = 0
            GrandTotalFld.TorsatraValueInUSD = 0
            GrandTotalFld.ReverseFactoryValue = 0
            GrandTotalFld.ShippedQty = 0

            ' Each filter is appended as " And ...", so the string always starts with " And". For
            ' example, buyer Tag 5 and factory Tag 0 add the buyer clause and skip the factory
            ' clause. The procedure receives the whole string as one parameter.
            StrCond = StrCond & " And InvYear = " & Year(DateTimePickerYear.Value)


            If Val(TextBoxBuyer.Tag) > 0 Then
                StrCond = StrCond & " And BuyerId = " & TextBoxBuyer.Tag
            End If

            If Val(TextBoxFactory.Tag) > 0 Then
                StrCond = StrCond & " And FactoryId = " & TextBoxFactory.Tag
            End If

            ' Both picker values pass through DtToYMD before being quoted. The range is added on
            ' top of the year clause, so it can only narrow rows within the chosen year.
            If checkBoxDate.Checked = True Then
                StrCond = StrCond & " and InvDate between '" & DtToYMD(DateTimePickerFrom.Value) & "' and '" & DtToYMD(DateTimePickerTo.Value) & "'"
            End If

            If Val(textBoxInvNo.Tag) > 0 Then
                StrCond = StrCond & " And InvoiceId = " & textBoxInvNo.Tag
            End If

            ' The company id from gblCompDet is appended on every load, so results are always
            ' limited to the current company.
            StrCond = StrCond & " And CompanyId = " & gblCompDet.CompanyId

            paraStrCond.ParameterName = "@StrCond"
            paraStrCond.DbType = WovenServ.DbType.String
            paraStrCond.Value = StrCond

            ReDim Parameters(0)
            Parameters(0) = paraStrCond

            ' The OuterXml of the service result is parsed again into an XmlDataDocument and
            ' passed to cnvtToDs to get the DataSet.
            xmlstr = ws.FillDatasetFromProcedure("ProcSalesTracker", Parameters).OuterXml


            xd.LoadXml(xmlstr)

            DsShipmentTracker = cnvtToDs(xd)

            ' Rows are read from Tables(1), so fewer than two tables means there is nothing to
            ' show. The Excel button is enabled only on this path or when a detail sheet loads.
            If DsShipmentTracker.Tables.Count < 2 Then
                MsgBox("Records not Found!", MsgBoxStyle.Information, Me.Text)
                GridShipmentTracker.MaxRows = 0
                ButtonExcel.Enabled = False
                Exit Function
            Else
                ButtonExcel.Enabled = True
            End If


            Dim r As Integer
            ' Each row of Tables(1) fills grid row r + 1. MaxRows is set to the table's row count
            ' on every pass, which keeps sheet 1 sized to the data until the totals row is added.
            For r = 0 To DsShipmentTracker.Tables(1).Rows.Count - 1
                With GridShipmentTracker
                    GridShipmentTracker.Sheet = 1
                    GridShipmentTracker.ActiveSheet = 1
                    GridShipmentTracker.MaxRows = DsShipmentTracker.Tables(1).Rows.Count

                    .Row = r + 1

                    .Col = COLINVNO
                    .Text = Trim(DsShipmentTracker.Tables(1).Rows(r)("InvNo"))
                    ' The InvoiceId is stored in the invoice number cell's CellTag, and the
                    ' double-click handler reads it from there to load sheet 2.
                    .CellTag = Val(DsShipmentTracker.Tables(1).Rows(r)("InvoiceId"))
                    ' Each id is collected with a trailing comma. For example, ids 7 and 9 give
                    ' "7,9,", and the last comma is cut before the sheet 3 query.
                    StrInvoiceId = StrInvoiceId & Val(DsShipmentTracker.Tables(1).Rows(r)("InvoiceId")) & ","

                    .Col = COLINVDATE
                    .Text = " " & Trim(DsShipmentTracker.Tables(1).Rows(r)("InvDDate"))

                    .Col = COLBUYER
                    .Text = Trim(DsShipmentTracker.Tables(1).Rows(r)("Customer"))

                    .Col = COLSHIPQTY
                    .Text = Format(Val(DsShipmentTracker.Tables(1).Rows(r)("NoofPcs")), "#0,0")
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    GrandTotalFld.ShippedQty = GrandTotalFld.ShippedQty + Val(DsShipmentTracker.Tables(1).Rows(r)("NoofPcs"))

                    .Col = COLCURRENCY
                    .Text = Trim(DsShipmentTracker.Tables(1).Rows(r)("Currency"))

                    .Col = COLINVOICEVALUEIN_USD
                    .Text = Format(Val(DsShipmentTracker.Tables(1).Rows(r)("TorsatraInvValueInUSD")), "#0,0.00")
                    ' The value is formatted to two decimals and then converted back to Double by
                    ' the addition, so each row adds its rounded amount. For example, 1234.567 is
                    ' shown as "1,234.57" and 1234.57 is added. The EURO and GBP columns below
                    ' work the same way.
                    GrandTotalFld.InvoiceValueInUSD = GrandTotalFld.InvoiceValueInUSD + Format(Val(DsShipmentTracker.Tables(1).Rows(r)("TorsatraInvValueInUSD")), "#0,0.00")
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = COLINVOICEVALUEIN_EURO
                    .Text = Format(Val(DsShipmentTracker.Tables(1).Rows(r)("TorsatraInvValueInEuro")), "#0,0.00")
                    GrandTotalFld.InvoiceValueInEuro = GrandTotalFld.InvoiceValueInEuro + Format(Val(DsShipmentTracker.Tables(1).Rows(r)("TorsatraInvValueInEuro")), "#0,0.00")
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = COLINVOICEVALUEIN_GBP
                    .Text = Format(Val(DsShipmentTracker.Tables(1).Rows(r)("TorsatraInvValueInGBP")), "#0,0.00")
                    GrandTotalFld.InvoiceValueInGBP = GrandTotalFld.InvoiceValueInGBP + Format(Val(DsShipmentTracker.Tables(1).Rows(r)("TorsatraInvValueInGBP")), "#0,0.00")
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = COLTOTALCORTONS
                    .Text = Trim(DsShipmentTracker.Tables(1).Rows(r)("Total_Ctn"))
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = COLFACTORY
                    .Text = Trim(DsShipmentTracker.Tables(1).Rows(r)("Factory"))

                    .Col = COLLCNO
                    .Text = Trim(DsShipmentTracker.Tables(1).Rows(r)("LCNo"))

                End With
            Next

            With GridShipmentTracker
                .Sheet = 1
                .ActiveSheet = 1
                ' One extra row after the data holds the totals. With three invoices, rows 1 to 3
                ' hold data and row 4 holds the totals.
                .MaxRows = .MaxRows + 1

                GridShipmentTracker.Sheet = 1
                GridShipmentTracker.ActiveSheet = 1
                GridShipmentTracker.TopRow = 1


                ' The first three columns of the totals row (invoice number, date and buyer) are
                ' merged into one cell that holds the "Total" label.
                GridShipmentTracker.AddCellSpan(1, GridShipmentTracker.MaxRows, 3, 1)
                GridShipmentTracker.Row = GridShipmentTracker.MaxRows
                GridShipmentTracker.Col = 1
                GridShipmentTracker.Text = "Total"
                GridShipmentTracker.FontBold = True
                GridShipmentTracker.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                ' Only the shipped quantity and the three invoice value columns get totals.
                ' Currency, cartons, factory and LC number stay blank on that row.
                GridShipmentTracker.Row = GridShipmentTracker.MaxRows
                GridShipmentTracker.Col = COLSHIPQTY
                GridShipmentTracker.Text = Format(GrandTotalFld.ShippedQty, "#0,0")
                GridShipmentTracker.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                GridShipmentTracker.FontBold = True

                GridShipmentTracker.Row = GridShipmentTracker.MaxRows
                GridShipmentTracker.Col = COLINVOICEVALUEIN_EURO
                GridShipmentTracker.Text = Format(GrandTotalFld.InvoiceValueInEuro, "#0,0.00")
                GridShipmentTracker.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                GridShipmentTracker.FontBold = True

                GridShipmentTracker.Row = GridShipmentTracker.MaxRows
                GridShipmentTracker.Col = COLINVOICEVALUEIN_USD
                GridShipmentTracker.Text = Format(GrandTotalFld.InvoiceValueInUSD, "#0,0.00")
                GridShipmentTracker.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                GridShipmentTracker.FontBold = True

                GridShipmentTracker.Row = GridShipmentTracker.MaxRows
                GridShipmentTracker.Col = COLINVOICEVALUEIN_GBP
                GridShipmentTracker.Text = Format(GrandTotalFld.InvoiceValueInGBP, "#0,0.00")
                GridShipmentTracker.TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                GridShipmentTracker.FontBold = True


                GrandTotalFld.InvoiceValueInEuro = 0
                GrandTotalFld.InvoiceValueInGBP = 0
                GrandTotalFld.InvoiceValueInUSD = 0

                ' The list is empty when Tables(1) had no rows, and sheet 3 then stays cleared.
                ' Otherwise the trailing comma is cut and the ids are wrapped, so "7,9," becomes "
                ' And H.InvoiceId in (7,9)".
                If Trim(StrInvoiceId).Length > 0 Then
                    StrInvoiceId = Strings.Left(Trim(StrInvoiceId), Trim(StrInvoiceId).Length - 1)
                    StrInvoiceId = " And H.InvoiceId in (" & StrInvoiceId & ")"
                    ' Load_Shipped_OrderDetails fills sheet 3 and switches back to sheet 1 when it
                    ' succeeds.
                    Load_Shipped_OrderDetails(StrInvoiceId)
                End If

            End With


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function


    ''' <summary>
    ''' Opens the commercial invoice lookup only when no invoice is chosen yet, and narrows the list
    ''' by the chosen factory and buyer Tags. For example, factory Tag 4 and buyer Tag 0 give " And
    ''' CI.FactoryId=4". A pick fills both the invoice and buyer boxes, so the next load also
    ''' filters by that buyer.
    ''' </summary>
    Private Sub CommercialInvoiceNoHelp()

        If Val(textBoxInvNo.Tag) Then
        Else
            Dim ClsCommercialType As New clsGblSearch
            Dim CommercialInvoiceFld As New clsGblSearch.CommercialInvoiceType
            Dim StrCond As String = ""

            Try
                If Val(TextBoxFactory.Tag) <> 0 Then StrCond = " And CI.FactoryId=" & Val(TextBoxFactory.Tag)
                If Val(TextBoxBuyer.Tag) <> 0 Then StrCond = StrCond & " And CI.BuyerId=" & Val(TextBoxBuyer.Tag)

                CommercialInvoiceFld = ClsCommercialType.CommercialInvoiceHelp(Trim(textBoxInvNo.Text), StrCond)
                If CommercialInvoiceFld.Ret Then
                    TextBoxBuyer.Text = Trim(CommercialInvoiceFld.BUYER)
                    TextBoxBuyer.Tag = Val(CommercialInvoiceFld.BUYERID)
                    textBoxInvNo.Text = Trim(CommercialInvoiceFld.INVOICENO)
                    textBoxInvNo.Tag = Val(CommercialInvoiceFld.INVOICEID)

                End If
            Catch excep As Exception
                MsgBox(excep.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End If

    End Sub

    Private Sub toolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub toolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub ButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExcel.Click
        ' If an exception escapes the export, the HTML file is opened through the shell with its
        ' default program instead.
        Try
            Export_To_Excel()
        Catch ex As Exception
            System.Diagnostics.Process.Start(HtmlFilePath_For_Write_FileName)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Builds the HTML header placed above the exported grid: a title chosen by the active sheet, a
    ''' time stamp, and the filters. The buyer, factory and invoice values are taken from the box
    ''' texts, not from the Tags.
    ''' </summary>
    Public Function Rep()

        Dim str As New StringBuilder
        Dim ln As String
        Dim yr As String
        yr = DateTimePickerYear.Value.Year

        Dim BuyerName As String
        Dim FactoryName As String
        BuyerName = Trim(TextBoxBuyer.Text)
        FactoryName = Trim(TextBoxFactory.Text)


        str.Append("<Table width=1000 border=0 CellSpacing  = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>")
        str.Append("<br>")
        str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        ' The title depends on which sheet is active at export time. Any sheet number other than 1
        ' to 3 leaves the title cell out.
        Select Case Val(GridShipmentTracker.ActiveSheet)
            Case Val(1)
                str.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Sales Summary  &nbsp;</FONT></td>")
            Case Val(2)
                str.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Order Details  &nbsp;</FONT></td>")
            Case Val(3)
                str.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Sales Order Details  &nbsp;</FONT></td>")
        End Select
        str.Append("</tr>")

        str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        str.Append("<td &nbsp;</td>")
        str.Append("<td &nbsp;</td>")
        str.Append("<td &nbsp;</td>")
        str.Append("<td &nbsp;</td>")
        str.Append("<td &nbsp;</td>")
        str.Append("<td &nbsp;</td>")
        str.Append("<td &nbsp;</td>")
        str.Append("<td &nbsp;</td>")

        ' The time stamp records when the export was made, not when the data was loaded.
        str.Append("<td Colspan=10 Align=Right><B><Font Face=Verdana size=0.25>&nbsp; Date :" & Format(Now(), "dd/MM/yyyy HH:mm") & "  &nbsp;</FONT></td>")
        str.Append("</tr>")

        str.Append("<br>")
        str.Append("</table>")

        str.Append("<Table width=1000 border=1 CellSpacing  = 0>")

        str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        str.Append("<td Colspan=2><B><Font Face=Verdana size=1>Year</Font></td>")
        str.Append("<td >" & "&nbsp;" & yr & "</td>")

        ' The date range is shown only when the checkbox is on, which is the same condition
        ' LoadGrid uses to apply it.
        If checkBoxDate.Checked = True Then
            str.Append("<td Colspan=4><B><Font Face=Verdana size=1>" & "Invoice Date From : " & "</Font></b>" & Trim(DateTimePickerFrom.Value.Date) & "<b><Font Face=Verdana size=1>&nbsp;&nbsp;To</font></B> : " & Trim(DateTimePickerTo.Value.Date) & " </td>")
        End If

        str.Append("<td Colspan=1><B><Font Face=Verdana size=1>Buyer</Font></td>")
        str.Append("<td Colspan=4>" & "&nbsp;" & BuyerName & "</td>")

        str.Append("<td Colspan=1><B><Font Face=Verdana size=1>Factory</Font></td>")
        str.Append("<td Colspan=5>" & "&nbsp;" & FactoryName & "</td>")

        str.Append("<td Colspan=1><B><Font Face=Verdana size=1>Invoice No</Font></td>")
        str.Append("<td Colspan=2>" & "&nbsp;" & Trim(textBoxInvNo.Text) & "</td>")


        str.Append("</tr>")
        str.Append("<br>")
        str.Append("<br>")
        str.Append("</table>")

        str.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        str.Append("<td Colspan=3>&nbsp;</td>")
        str.Append("<td Colspan=4>&nbsp;</td>")
        str.Append("</tr>")

        ' The result is a fragment without an html element, and Export_To_Excel wraps it together
        ' with the grid's HTML.
        Return str.ToString
    End Function

    ''' <summary>
    ''' Exports the active sheet to HtmlFilePath_For_Write_FileName and reads that file back. It
    ''' then puts the Rep header in front, overwrites the same file with the combined text and
    ''' starts Excel on it.
    ''' </summary>
    Private Sub Export_To_Excel()

        Try
            Dim str As String = Rep()
            Dim htmlStr As String
            ' Sheet is set to ActiveSheet so that the export reads the sheet the user is looking
            ' at.
            GridShipmentTracker.Sheet = GridShipmentTracker.ActiveSheet
            ' The range starts at column 0 and row 0 so that the header row is exported together
            ' with all data and totals rows.
            GridShipmentTracker.ExportRangeToHTML(0, 0, GridShipmentTracker.MaxCols, GridShipmentTracker.MaxRows, HtmlFilePath_For_Write_FileName, False, "")
            ' open, read in and close the temp HTML file
            Dim fs As New FileStream(HtmlFilePath_For_Write_FileName, FileMode.Open)
            Dim sr As New StreamReader(fs)
            htmlStr = sr.ReadToEnd()
            sr.Close()
            fs.Close()
            ' The Rep header comes first, followed by the grid's exported HTML, all inside one
            ' html element.
            str = "<html>" + str + htmlStr + "</html>"
            FileWrite(str, HtmlFilePath_For_Write_FileName)
            System.Diagnostics.Process.Start("Excel.exe", HtmlFilePath_For_Write_FileName)
        Catch ex As Exception
            ' An open Excel copy of the file makes the file access fail. That case is detected by
            ' the exception message text and reported briefly, while any other error is shown in
            ' full.
            If ex.Message.Contains("it is being used by another process.") Then
                MsgBox("Excel Sheet Already Openned in this Name.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
            End If

        End Try

    End Sub

    ''' <summary>
    ''' FileMode.Create replaces any existing file. The writer uses StreamWriter's default UTF-8
    ''' encoding.
    ''' </summary>
    Public Function FileWrite(ByVal str As String, ByVal FilePath As String)
        Dim fs As New FileStream(FilePath, FileMode.Create)
        Dim sw As New StreamWriter(fs)
        sw.Write(str)
        sw.Close()
        fs.Close()
    End Function

    Private Sub FormShipmentTracker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Excel export stays disabled until a load finds data.
        ButtonExcel.Enabled = False
        ' Sets the header caption of column COLLCNO on whichever sheet is current when the form
        ' loads.
        GridShipmentTracker.SetText(COLLCNO, 0, "M.LC No")
    End Sub

    Private Sub labelInvNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labelInvNo.Click
        Dim ekey As New KeyEventArgs(Keys.F2)
        textBoxInvNo_KeyDown(sender, ekey)
    End Sub

    Private Sub textBoxInvNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textBoxInvNo.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CommercialInvoiceNoHelp()
            ' Enter with a chosen invoice loads the report at once, while F2 only fills the boxes.
            ' Because the lookup is skipped when the Tag is already set, pressing Enter on a
            ' chosen invoice goes straight to the load.
            If e.KeyCode = Keys.Enter And Val(textBoxInvNo.Tag) > 0 Then
                ButtonLoad_Click(sender, e)
            End If
        End If

    End Sub

    Private Sub textBoxInvNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textBoxInvNo.KeyUp
        ' The Tag is reset to an empty string here rather than 0. Val of an empty string is still
        ' 0, so the invoice filter is dropped.
        If textBoxInvNo.Text = "" Then
            textBoxInvNo.Tag = ""
        End If
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub


    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub


    ''' <summary>
    ''' Only sheet 1 reacts. The id comes from the CellTag in column 1, which LoadGrid sets on data
    ''' rows only, so the totals row does nothing.
    ''' </summary>
    Private Sub GridShipmentTracker_DblClick(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_DblClickEvent) Handles GridShipmentTracker.DblClick

        'For Showing Shipped Details
        With GridShipmentTracker
            If .ActiveSheet = 1 Then

                .Sheet = 1
                .ActiveSheet = 1
                .Row = .ActiveRow
                .Col = 1


                If Val(.CellTag) <> 0 Then
                    Dim StrInvoiceId As String = ""
                    ' Builds a single-invoice condition. For example, CellTag 7 gives " And
                    ' H.InvoiceId = 7".
                    StrInvoiceId = " And H.InvoiceId = " & Val(.CellTag)
                    Load_ShippedDetails(StrInvoiceId)
                End If

            End If
        End With

    End Sub

    '<<<<============================================================================
    Private Sub Load_ShippedDetails(ByVal StrInvoiceId As String)
        ' Fills sheet 2 with the shipped lines matched by the given condition, which is sent as
        ' @StrInvoiceId to Invoice_Shipped_Details. Load_Shipped_OrderDetails calls the same
        ' procedure and shows more columns.
        Dim ws As New WovenService
        Dim paraStrInvoiceId As New SqlParameter
        Dim Parameters() As SqlParameter
        Dim xd As New Xml.XmlDataDocument
        Dim xmlstr As String
        Dim DsOrder As New DataSet
        Dim i As Integer
        Dim TotalShippedQty, TotalInvoiceValue As Double

        Try

            With paraStrInvoiceId
                .ParameterName = "@StrInvoiceId"
                .DbType = WovenServ.DbType.String
                .Value = StrInvoiceId
            End With

            ReDim Parameters(0)
            Parameters(0) = paraStrInvoiceId

            xmlstr = ws.FillDatasetFromProcedure("Invoice_Shipped_Details", Parameters).OuterXml

            xd.LoadXml(xmlstr)
            DsOrder = cnvtToDs(xd)

            ' Each of the three guards (no DataSet, no tables, an empty first table) reports that
            ' no records were found and leaves an empty sheet 2 active.
            If (DsOrder Is Nothing) Then
                MsgBox("Records not Found!", MsgBoxStyle.Information, Me.Text)
                GridShipmentTracker.Sheet = 2
                GridShipmentTracker.ActiveSheet = 2
                GridShipmentTracker.MaxRows = 0
                Exit Sub
            End If

            If DsOrder.Tables.Count = 0 Then
                MsgBox("Records not Found!", MsgBoxStyle.Information, Me.Text)
                GridShipmentTracker.Sheet = 2
                GridShipmentTracker.ActiveSheet = 2
                GridShipmentTracker.MaxRows = 0
                Exit Sub
            End If

            If DsOrder.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not Found!", MsgBoxStyle.Information, Me.Text)
                GridShipmentTracker.Sheet = 2
                GridShipmentTracker.ActiveSheet = 2
                GridShipmentTracker.MaxRows = 0
                Exit Sub
            End If

            ButtonExcel.Enabled = True
            With GridShipmentTracker

                GridShipmentTracker.Sheet = 2
                GridShipmentTracker.ActiveSheet = 2
                .MaxRows = 0

                ' The sheet is sized from the first table's row count plus one. The extra last row
                ' holds the totals.
                .MaxRows = DsOrder.Tables(0).Rows.Count + 1

                ' DoEvents lets the form repaint after the resize. It also lets other queued
                ' events run before the rows are filled.
                Application.DoEvents()

                For i = 0 To DsOrder.Tables(1).Rows.Count - 1
                    With GridShipmentTracker

                        GridShipmentTracker.Sheet = 2
                        GridShipmentTracker.ActiveSheet = 2
                        .Row = i + 1

                        .Col = COLS2_InvoiceNo
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("InvoiceNo"))

                        .Col = COLS2_IPono_Style
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("IPono")) & " / " & Trim(DsOrder.Tables(1).Rows(i)("StyleNo"))

                        .Col = COLS2_OrderNo
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("OrderNo"))

                        .Col = COLS2_OrderDate
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("OrderDt"))

                        .Col = COLS2_ArtNo_ModelNo
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("ArtNo")) & " / " & Trim(DsOrder.Tables(1).Rows(i)("ModelNo"))

                        .Col = COLS2_SHippedQty
                        .Text = Format(Val(DsOrder.Tables(1).Rows(i)("Shipped_QTY")), "#0,0")
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        TotalShippedQty = TotalShippedQty + Val(DsOrder.Tables(1).Rows(i)("Shipped_QTY"))

                        .Col = COLS2_BuyerPrice
                        ' The buyer price is shown as a plain number, without the grouping format
                        ' used by the other numeric columns.
                        .Text = Val(DsOrder.Tables(1).Rows(i)("Buyer_Price"))
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                        .Col = COLS2_Currency
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("Currency"))

                        .Col = COLS2_InvoiceValue
                        .Text = Format(Val(DsOrder.Tables(1).Rows(i)("Invoice_Value")), "#0,0.00")
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        ' As in LoadGrid, each value is rounded to two decimals by Format before
                        ' it is added, so the total matches the displayed cells.
                        TotalInvoiceValue = TotalInvoiceValue + Format(Val(DsOrder.Tables(1).Rows(i)("Invoice_Value")), "#0,0.00")

                    End With
                Next

                GridShipmentTracker.Sheet = 2
                GridShipmentTracker.ActiveSheet = 2


                .Row = .MaxRows
                .set_RowHeight(GridShipmentTracker.MaxRows, 20)
                ' The first five columns of the totals row are merged under "Total". Column 6 is
                ' COLS2_SHippedQty.
                .AddCellSpan(1, GridShipmentTracker.MaxRows, 5, 1)

                .Row = .MaxRows
                .Col = 1
                .Text = "Total"
                .FontBold = True
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                .Col = 6
                .Text = Format(Val(TotalShippedQty), "#0,0")
                .FontBold = True

                .Col = COLS2_InvoiceValue
                .Text = Format(Val(TotalInvoiceValue), "#0,0.00")
                .FontBold = True

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Fills sheet 3 for the whole invoice list built by LoadGrid, adding buyer, ship date,
    ''' exchange rate and USD value columns. Unlike Load_ShippedDetails, its guards clear the sheet
    ''' without showing a message.
    ''' </summary>
    Private Sub Load_Shipped_OrderDetails(ByVal StrInvoiceId As String)
        Dim ws As New WovenService
        Dim paraStrInvoiceId As New SqlParameter
        Dim Parameters() As SqlParameter
        Dim xd As New Xml.XmlDataDocument
        Dim xmlstr As String
        Dim DsOrder As New DataSet
        Dim i As Integer
        Dim TotalShippedQty, TotalInvoiceValue As Double

        Try

            With paraStrInvoiceId
                .ParameterName = "@StrInvoiceId"
                .DbType = WovenServ.DbType.String
                .Value = StrInvoiceId
            End With

            ReDim Parameters(0)
            Parameters(0) = paraStrInvoiceId

            xmlstr = ws.FillDatasetFromProcedure("Invoice_Shipped_Details", Parameters).OuterXml

            xd.LoadXml(xmlstr)
            DsOrder = cnvtToDs(xd)

            If (DsOrder Is Nothing) Then
                GridShipmentTracker.Sheet = 3
                GridShipmentTracker.ActiveSheet = 3
                GridShipmentTracker.MaxRows = 0
                Exit Sub
            End If

            If DsOrder.Tables.Count = 0 Then
                GridShipmentTracker.Sheet = 3
                GridShipmentTracker.ActiveSheet = 3
                GridShipmentTracker.MaxRows = 0
                Exit Sub
            End If

            If DsOrder.Tables(0).Rows.Count = 0 Then
                GridShipmentTracker.Sheet = 3
                GridShipmentTracker.ActiveSheet = 3
                GridShipmentTracker.MaxRows = 0
                Exit Sub
            End If

            ButtonExcel.Enabled = True

            With GridShipmentTracker

                GridShipmentTracker.Sheet = 3
                GridShipmentTracker.ActiveSheet = 3
                .MaxRows = 0

                .MaxRows = DsOrder.Tables(0).Rows.Count + 1

                Application.DoEvents()

                For i = 0 To DsOrder.Tables(1).Rows.Count - 1
                    With GridShipmentTracker

                        GridShipmentTracker.Sheet = 3
                        GridShipmentTracker.ActiveSheet = 3
                        .Row = i + 1

                        .Col = COLS3_InvoiceNo
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("InvoiceNo")) & " / " & Trim(DsOrder.Tables(1).Rows(i)("InvoiceDate"))

                        .Col = COLS3_Buyer
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("Customer"))

                        .Col = COLS3_IPono_Style
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("IPono")) & " / " & Trim(DsOrder.Tables(1).Rows(i)("StyleNo"))

                        .Col = COLS3_OrderNo
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("OrderNo"))

                        .Col = COLS3_OrderDate
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("OrderDt"))

                        .Col = COLS3_ArtNo_ModelNo
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("ArtNo")) & " / " & Trim(DsOrder.Tables(1).Rows(i)("ModelNo"))

                        .Col = COLS3_BuyerShipDate
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("Ship_Date"))

                        .Col = COLS3_SHippedQty
                        .Text = Format(Val(DsOrder.Tables(1).Rows(i)("Shipped_QTY")), "#0,0")
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        TotalShippedQty = TotalShippedQty + Val(DsOrder.Tables(1).Rows(i)("Shipped_QTY"))

                        .Col = COLS3_BuyerPrice
                        .Text = Val(DsOrder.Tables(1).Rows(i)("Buyer_Price"))
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                        .Col = COLS3_Currency
                        .Text = Trim(DsOrder.Tables(1).Rows(i)("Currency"))

                        .Col = COLS3_InvoiceValue
                        .Text = Format(Val(DsOrder.Tables(1).Rows(i)("Invoice_Value")), "#0,0.00")
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                        .Col = COLS3_ExchangeRate
                        ' The exchange rate is shown with three decimals.
                        .Text = Format(Val(DsOrder.Tables(1).Rows(i)("Exchange_Rate")), "#0.000")
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                        .Col = COLS3_InvoiceValue_in_USD
                        .Text = Format(Val(DsOrder.Tables(1).Rows(i)("Invoice_Value_USD")), "#0,0.00")
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        ' Unlike sheet 2, the USD value is added unrounded, so the total can
                        ' differ from the sum of the displayed cells. For example, 1.004 plus
                        ' 1.004 shows 1.00 twice but totals 2.01.
                        TotalInvoiceValue = TotalInvoiceValue + Val(DsOrder.Tables(1).Rows(i)("Invoice_Value_USD"))

                    End With
                Next

                GridShipmentTracker.Sheet = 3
                GridShipmentTracker.ActiveSheet = 3

                .Row = .MaxRows
                .set_RowHeight(GridShipmentTracker.MaxRows, 15)
                .AddCellSpan(1, GridShipmentTracker.MaxRows, 5, 1)

                .Row = .MaxRows
                .Col = 1
                .Text = "Total"
                .FontBold = True
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                ' Column 8 is COLS3_SHippedQty.
                .Col = 8
                .Text = Format(Val(TotalShippedQty), "#0,0")
                .FontBold = True

                .Col = COLS3_InvoiceValue_in_USD
                .Text = Format(Val(TotalInvoiceValue), "#0,0.00")
                .FontBold = True

                ' Switches back to sheet 1 so the summary stays in view after LoadGrid finishes.
                ' The early exits above leave sheet 3 active instead.
                GridShipmentTracker.Sheet = 1
                GridShipmentTracker.ActiveSheet = 1

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

End Class
