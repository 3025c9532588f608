' Handles the form's Close and Excel export buttons, and declares two structures of Double fields
' for grand totals and subtotals. The Excel export runs in a fixed order. Rep builds an HTML
' header from the year, buyer, factory and optional date-range controls. The spread grid then
' writes its full range to the summary HTML file. That file is read back, wrapped with the header
' in html tags, overwritten in place and opened with Excel.exe. Both file paths are fields that
' the export and the button fallback share.
Imports System.Data.OleDb
Imports ADODB
Imports FPSpreadADO
Imports AxFPSpreadADO.AxfpSpread
Imports System.Text
Imports System.IO
Partial Public Class FormMerchandiserSummaryReport
    Inherits System.Windows.Forms.Form

#Region "Close Form"

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
#End Region


    ''' <summary>
    ''' Export_To_Excel catches its own exceptions, so this Catch runs only for an exception thrown
    ''' from inside that handler; it then opens the other HTML path with its associated program.
    ''' </summary>
    Private Sub ButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExcel.Click
        Try
            Export_To_Excel()
        Catch ex As Exception
            Process.Start(HtmlFilePath_For_Write_FileName)
        End Try
    End Sub

    Private Sub Export_To_Excel()
        Try
            Dim Str2 As String
            Dim Str1 As String
            ' The header is built first and held in Str2 so that it can be placed before the grid
            ' markup when the two are joined.
            Str2 = Rep()
            ' Exports every cell from column 0, row 0 to MaxCols and MaxRows into the summary
            ' file, which the next lines then read back; the Boolean result is stored in s.
            Dim s As Boolean = GridMerchandiserOrderSummay15A.ExportRangeToHTML(0, 0, GridMerchandiserOrderSummay15A.MaxCols, GridMerchandiserOrderSummay15A.MaxRows, HtmlFilePath_For_Write_Summary_FileName, False, "")
            ' FileMode.Open needs the file that ExportRangeToHTML just wrote; if it does not
            ' exist, the Catch below reports the exception.
            Dim fp As New FileStream(HtmlFilePath_For_Write_Summary_FileName, FileMode.Open)
            Dim sr As New StreamReader(fp)
            Str1 = sr.ReadToEnd
            ' The reader and stream are closed before FileWrite reopens the same path with
            ' FileMode.Create, so that the write does not collide with this handle.
            sr.Close()
            fp.Close()
            ' For a grid export "<table>…</table>", the result is "<html>" followed by the header
            ' tables, then the grid table, then "</html>", all in one string.
            Str2 = "<html>" & Str2 & Str1 & "</html>"
            ' Overwrites the grid's own export file, so the file Excel opens holds the header as
            ' well as the grid.
            FileWrite(Str2, HtmlFilePath_For_Write_Summary_FileName)
            ' Passes the HTML file to Excel.exe as an argument, so Excel, not the browser, opens
            ' the report.
            Process.Start("Excel.exe", HtmlFilePath_For_Write_Summary_FileName)
        Catch ex As Exception
            ' When an earlier report with the same name is still open, opening or creating the
            ' file fails with an IO message containing this phrase; the match depends on that
            ' exact message text.
            If ex.Message.Contains("it is being used by another process.") Then
                MsgBox("Excel Sheet Already Openned in this Name.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Creates the file or truncates it to empty, then writes the whole string; it declares no
    ''' return type and sets no result.
    ''' </summary>
    Function FileWrite(ByVal str As String, ByVal FilePath As String)
        Dim fp As New FileStream(FilePath, FileMode.Create)
        Dim sw As New StreamWriter(fp)
        ' A StreamWriter built on a stream with no encoding argument writes UTF-8.
        sw.Write(str)
        sw.Close()
        fp.Close()
    End Function

    ''' <summary>
    ''' Returns the report header as an HTML fragment made of two tables: first a borderless title
    ''' and timestamp, then a bordered row of the filter values.
    ''' </summary>
    Function Rep()
        Dim RepStr As New System.Text.StringBuilder
        Dim Year, Buyer, Factory As String
        ' The integer year is converted implicitly to a String for concatenation.
        Year = DateTimePickerYear.Value.Year
        Buyer = Trim(TextBoxBuyer.Text)
        Factory = Trim(TextBoxFactory.Text)
        RepStr.Append("<Table width=1000 border=0 CellSpacing  = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>")
        RepStr.Append("<br>")
        RepStr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        RepStr.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Order Summary Report  &nbsp;</FONT></td>")
        RepStr.Append("</tr>")
        RepStr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        RepStr.Append("<td &nbsp;</td>")
        RepStr.Append("<td &nbsp;</td>")
        RepStr.Append("<td &nbsp;</td>")
        RepStr.Append("<td &nbsp;</td>")
        RepStr.Append("<td &nbsp;</td>")
        RepStr.Append("<td &nbsp;</td>")
        RepStr.Append("<td &nbsp;</td>")
        RepStr.Append("<td &nbsp;</td>")
        ' The timestamp is the current time at export, formatted as day/month/year and 24-hour
        ' hours:minutes.
        RepStr.Append("<td Colspan=10 Align=Right><B><Font Face=Verdana size=0.25>&nbsp; Date :" & Format(Now, "dd/MM/yyyy HH:mm") & "  &nbsp;</FONT></td>")
        RepStr.Append("</tr>")
        RepStr.Append("<br>")
        RepStr.Append("</table>")
        RepStr.Append("<Table width=1000 border=1 CellSpacing  = 0>")


        RepStr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        RepStr.Append("<td Colspan=2><B><Font Face=Verdana size=1>Year</Font></td>")
        RepStr.Append("<td >&nbsp;" & Year & "</td>")
        ' The date-range cell is added only when the checkbox is ticked, so without it the filter
        ' row has four fewer spanned columns. Trim turns each Date into a string in the current
        ' culture's format.
        If checkBoxDate.Checked = True Then
            RepStr.Append("<td Colspan=4><B><Font Face=Verdana size=1>Invoice Date From : </Font></b>" & Trim(DateTimePickerFrom.Value.Date) & "<b><Font Face=Verdana size=1>&nbsp;&nbsp;To</font></B> : " & Trim(DateTimePickerTo.Value.Date) & " </td>")
        End If
        RepStr.Append("<td Colspan=1><B><Font Face=Verdana size=1>Buyer</Font></td>")
        RepStr.Append("<td Colspan=4>&nbsp;" & Buyer & "</td>")
        RepStr.Append("<td Colspan=1><B><Font Face=Verdana size=1>Factory</Font></td>")
        RepStr.Append("<td Colspan=5>&nbsp;" & Factory & "</td>")
        ' This label ends the row, and no value cell follows it.
        RepStr.Append("<td Colspan=1><B><Font Face=Verdana size=1>Invoice No</Font></td>")
        RepStr.Append("</tr>")
        RepStr.Append("<br>")
        RepStr.Append("<br>")
        RepStr.Append("</table>")

        ' These row tags are appended after the second "</table>", so in the output they sit
        ' outside any table.
        RepStr.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        RepStr.Append("<td Colspan=3>&nbsp;</td>")
        RepStr.Append("<td Colspan=4>&nbsp;</td>")
        RepStr.Append("</tr>")

        Return RepStr.ToString
    End Function



    Private Sub FormMerchandiserSummaryReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The message label starts hidden each time the form loads.
        LblMessage.Visible = False
    End Sub



    ''' <summary>
    ''' The checkbox state is read only when Rep builds the header, so toggling it needs no action
    ''' here.
    ''' </summary>
    Private Sub checkBoxDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBoxDate.CheckedChanged

    End Sub


    ''' <summary>
    ''' Every field is a Double, and each is zero in a new instance; as a structure, it is copied by
    ''' value on assignment or when passed ByVal.
    ''' </summary>
    Public Structure GrandTotalColumns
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
        Dim TotalCustomCLRCost As Double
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
    ''' Most figures here come in pairs, a plain field and a field with the Tot prefix, such as
    ''' ShippedQty and TotShippedQty; the structure is copied by value like GrandTotalColumns.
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

        ''' <summary>
        ''' The Tot fields for quantity and value mirror the eight quantity and currency fields
        ''' above them, one for one.
        ''' </summary>
        Dim TotShippedQty As Double
        Dim TotOrderQty As Double
        Dim TotInvoiceValueInEuro As Double
        Dim TotInvoiceValueInUSD As Double
        Dim TotInvoiceValueInGBP As Double
        Dim TotTorsatraValueInEuro As Double
        Dim TotTorsatraValueInUSD As Double
        Dim TotTorsatraValueInGBP As Double

        ''' <summary>
        ''' From here on the cost and profit fields appear mostly with the Tot prefix, and only some
        ''' have an unprefixed partner in this structure.
        ''' </summary>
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
        Dim TotalCustomCLRCost As Double
        Dim TotTotalPrintCost As Double
        Dim TotTotalCustomCLRCost As Double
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
End Class
