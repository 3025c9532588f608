' Builds the order reconciliation report as one HTML string from a DataSet that arrives as pairs
' of tables, a name table followed by a data table. PrintRecon first renames each data table after
' the label held in the table before it. It then looks up each section by those names. Style,
' Fabric and Garment fill the left cell of a two-cell layout table. Shipment, Profit with Expense,
' and CMT fill the right cell. Line numbers 1–46 are fixed, and everything after them shifts by
' the number of Expense rows.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Web.UI.WebControls
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form
#Region "Global Variables Declarations"


#Region "Reconcillation Report"

    ''' <summary>
    ''' Returns the markup as a string and does not print or show anything itself. Ds must hold an
    ''' even number of tables in name/data pairs, and every section table that is read needs at
    ''' least one row, since Rows(0) on an empty table throws. SRecon starts as Nothing; VB's &amp;
    ''' operator treats Nothing as an empty string, so the first append yields plain text.
    ''' </summary>
    Private Function PrintRecon(ByVal Ds As DataSet) As String
        Dim I As Integer
        Dim SRecon As String
        Dim Fld As String
        Dim BalVal As Double
        Dim FontName As String
        ' One DataRow holder per section. Each is set to its section's first row (ExpenseRow to
        ' the current row) and reset to Nothing once that section is written.
        Dim StyleRow, FabricRow, GarmentRow, ShipmentRow, ProfitRow, ExpenseRow, CMTRow As DataRow
        Dim TotalFab As Double
        For I = 0 To Ds.Tables.Count - 1 Step 2
            ' Every later lookup such as Ds.Tables("Fabric") depends on this rename, so the loop
            ' must finish before any section is built. DataTableCollection keeps names unique, so
            ' two name tables carrying the same label make the second assignment throw. The label
            ' object is converted to String implicitly.
            Ds.Tables(I + 1).TableName = Ds.Tables(I).Rows(0).Item(0)
        Next

        ' Fld is an inline style fragment that gives each cell a 6pt font. FontName is an opening
        ' font tag placed at the start of the cell text. Both are spliced into nearly every cell
        ' below.
        Fld = "style=""FONT-SIZE: 6pt"" "
        FontName = "<font face = verdana >"
        SRecon = SRecon & "<html>"
        SRecon = SRecon & "<H4 align = center><u>ORDER RECONCILIATION REPORT</u></H4>"
        SRecon = SRecon & "<table  width = 950 border = 0 cellspacing = 0 bordercolorlight = gray bordercolordark = white >"
        ' The header date is the machine's current date at the time the string is built, in the
        ' current culture's short format, and is not taken from the data.
        SRecon = SRecon & "<tr><td   " & Fld & " align = right><b>" & FontName & "Date: " & Now.ToShortDateString & "</font></b></td></tr>"
        SRecon = SRecon & "</table>"
        ' This opens the outer layout table, which has one row of two top-aligned cells. The cell
        ' opened here stacks Style, Fabric and Garment. The second cell, opened after Garment,
        ' stacks the remaining sections.
        SRecon = SRecon & "<table border = 0 width = 1000>"
        SRecon = SRecon & "<tr><td " & Fld & "   align=left valign=top>"
        ' Each section checks Contains first, so a missing table simply drops that section. Only
        ' the first row is shown, and a table that is present but empty throws at Rows(0).
        If Ds.Tables.Contains("Style") Then
            StyleRow = Ds.Tables("Style").Rows(0)
            SRecon = SRecon & "<br><table width = 450 border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white " & _
                        "width = 300>"
            SRecon = SRecon & "<tr><td   " & Fld & "   " & Fld & " colspan = 3 align = center><b>" & FontName & "STYLE DETAILS</font></td></b></tr>"
            ' Label numbers 1–6 are fixed text. The values are inserted in their default string
            ' form, without formatting.
            SRecon = SRecon & "<tr><td   " & Fld & "   " & Fld & " align = center width = 10%>" & FontName & "1</td><td   " & Fld & " width = 60%>" & FontName & "Buyer</font></td><td   " & Fld & "  width = 30% align = center>" & FontName & StyleRow.Item("Buyer") & "</font></td></tr>"
            ' Style and ArtNo share one cell, joined by a slash.
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "2</td><td " & Fld & " >" & FontName & "Style/ArtNo</font></td><td   " & Fld & " align = center>" & FontName & StyleRow.Item("Style") & "/" & StyleRow.Item("ArtNo") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "3</td><td " & Fld & " >" & FontName & "Garment Description</font></td><td   " & Fld & " align = center>" & FontName & StyleRow.Item("Garment") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "4</td><td " & Fld & " >" & FontName & "Order Number</font></td><td   " & Fld & " align = center>" & FontName & StyleRow.Item("OrderNo") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "5</td><td " & Fld & " >" & FontName & "Order Quantity (Pcs)</font></td><td   " & Fld & " align = center>" & FontName & StyleRow.Item("Qty") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "6</td><td " & Fld & " >" & FontName & "Delivery Date</font></td><td   " & Fld & " align = center>" & FontName & StyleRow.Item("DelvDt") & "</font></td></tr>"

            SRecon = SRecon & "</table>"
            StyleRow = Nothing
        End If
        If Ds.Tables.Contains("Fabric") Then
            FabricRow = Ds.Tables("Fabric").Rows(0)
            SRecon = SRecon & "<br><table width = 450  border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white " & _
                         "width = 300>"
            ' Rows 7–15 print the fabric quantities exactly as stored. The two percentage rows
            ' only append a % sign, so any rounding must already be present in the data.
            SRecon = SRecon & "<tr><td   " & Fld & " colspan = 3 align = center><b>" & FontName & "FABRIC DETAILS</font></b></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " width = 10% align = center>" & FontName & "7</td><td   " & Fld & " NoWrap width = 60%>" & FontName & "Garment Consumption as in costing(in mts)</font></td><td   " & Fld & "  width = 30% align = right>" & FontName & FabricRow.Item("FGConsCost") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "8</td><td " & Fld & " >" & FontName & "Fabric Requirement(in mts)</font></td><td   " & Fld & " align = right>" & FontName & FabricRow.Item("FReqMtrs") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "9</td><td " & Fld & " >" & FontName & "Fabric Ordered(in mts)</font></td><td   " & Fld & " align = right>" & FontName & FabricRow.Item("FOrd") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "10</td><td " & Fld & " >" & FontName & "Short/Excess Quantity Ordered(in mts)</font></td><td   " & Fld & " align = right>" & FontName & FabricRow.Item("FSE") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "11</td><td " & Fld & " >" & FontName & "<b>Short/Excess % Ordered</b></font></td><td   " & Fld & " align = right><B>" & FontName & FabricRow.Item("FSEper") & "%</font></B></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "12</td><td " & Fld & " >" & FontName & "Fabric Received(in mts)</font></td><td   " & Fld & " align = right>" & FontName & FabricRow.Item("FRec") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "13</td><td " & Fld & " >" & FontName & "Short/Excess Quantity Received (in mts)</font></td><td   " & Fld & " align = right>" & FontName & FabricRow.Item("FSERQ") & "&nbsp;</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "14</td><td " & Fld & " >" & FontName & "<b>Short/Excess % Received</b></font></td><td   " & Fld & " align = right><B>" & FontName & FabricRow.Item("FRecPer") & "%</font></B></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "15</td><td " & Fld & " >" & FontName & "Fabric Issued To Cutting(in mts)</font></td><td   " & Fld & " align = right>" & FontName & FabricRow.Item("Fiss") & "</font></td></tr>"

            SRecon = SRecon & "</table>"
            FabricRow = Nothing
        End If
        If Ds.Tables.Contains("Garment") Then
            GarmentRow = Ds.Tables("Garment").Rows(0)
            SRecon = SRecon & "<br><table width = 450  border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white " & _
                                        "width = 300>"
            SRecon = SRecon & "<tr><td   " & Fld & " colspan = 3 align = center><b>" & FontName & "GARMENT DETAILS(in details in pieces)</font></b></td></tr>"
            ' Garment counts pass through Val and then Format "#0". Val reads the leading number
            ' from the value's text, and "#0" rounds it to a whole number. So 12.6 becomes 13,
            ' "250 pcs" becomes 250, and text with no leading digits becomes 0.
            SRecon = SRecon & "<tr><td   " & Fld & " width = 10% align = center>" & FontName & "16</td><td   " & Fld & " width = 60%><b>" & FontName & "Garment Quantity Cuttable(in pcs)</font></b></td><td   " & Fld & " width = 30% align = right><b>" & FontName & Format(Val(GarmentRow.Item("GQCut")), "#0") & "</font></b></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "17</td><td " & Fld & " >" & FontName & "Garment Quantity Issued to Sewing</font></td><td   " & Fld & " align = right>" & FontName & Format(Val(GarmentRow.Item("GQIssSew")), "#0") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "18</td><td " & Fld & " >" & FontName & "Short/Excess Quantity Issued</font></td><td   " & Fld & " align = right>" & FontName & Format(Val(GarmentRow.Item("GQIssPer")), "#0") & "</font></td></tr>"

            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "19</td><td " & Fld & " >" & FontName & "<b>Cutting Rejection %</b></font></td><td   " & Fld & " align = right><B>" & FontName & GarmentRow.Item("GCutRejPer") & "%</font></B></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "20</td><td " & Fld & " >" & FontName & "Garment Quantity Issued to Finishing</font></td><td   " & Fld & " align = right>" & FontName & Format(Val(GarmentRow.Item("GIssFin")), "#0") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "21</td><td " & Fld & " >" & FontName & "Short/Excess Quantity Issued</font></td><td   " & Fld & " align = right>" & FontName & Format(Val(GarmentRow.Item("GSE")), "#0") & "</font></td></tr>"

            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "22</td><td " & Fld & " >" & FontName & "<b>Sewing Rejection %</b></font></td><td   " & Fld & " align = right><B>" & FontName & GarmentRow.Item("GRejPer") & "%</font></B></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "23</td><td " & Fld & " >" & FontName & "Shipped Quantity</font></td><td   " & Fld & " align = right>" & FontName & Format(Val(GarmentRow.Item("GSQty")), "#0") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "24</td><td " & Fld & " >" & FontName & "Short /Excess Quantity Shipped</font></td><td   " & Fld & " align = right>" & FontName & Format(Val(GarmentRow.Item("GSES")), "#0") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "25</td><td " & Fld & " >" & FontName & "<b>Finished & Packing Rejection %</font></td><td   " & Fld & " align = right><B>" & FontName & GarmentRow.Item("GFPRejPer") & "%</font></B></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "26</td><td " & Fld & " >" & FontName & "Net Rejection</font></td><td   " & Fld & " align = right>" & FontName & Format(Val(GarmentRow.Item("GNRej")), "#0") & "</font></td></tr>"

            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "27</td><td " & Fld & " >" & FontName & "<b>Net Rejection %</b></font></td><td   " & Fld & " align = right><B>" & FontName & GarmentRow.Item("GNRejPer") & "%</font></B></td></tr>"

            SRecon = SRecon & "</table>"
            GarmentRow = Nothing
        End If
        ' Closes the left layout cell and opens the right one. This happens whether or not any
        ' left-side section was written.
        SRecon = SRecon & "</td>"
        SRecon = SRecon & "<td   " & Fld & " align=left valign=top>"
        ' Shipment rows 28–41 are printed raw, including the dates and delay days, so their
        ' appearance comes from each value's default string conversion.
        If Ds.Tables.Contains("Shipment") Then
            ShipmentRow = Ds.Tables("Shipment").Rows(0)
            SRecon = SRecon & "<br><table  width = 450 border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white " & _
                                        "width = 300>"
            SRecon = SRecon & "<tr><td   " & Fld & " colspan = 3 align = center><b>" & FontName & "SHIPMENT PERFORMANCE</font></b></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " width = 10% align = center>" & FontName & "28</td><td   " & Fld & " width = 60%>" & FontName & "Buyer Delivery Date</font></td><td   " & Fld & " width = 30% align = right>" & FontName & ShipmentRow.Item("SBDT") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "29</td><td " & Fld & " >" & FontName & "Actual Ship Date</font></td><td   " & Fld & " align = right>" & FontName & ShipmentRow.Item("SADT") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "30</td><td " & Fld & " >" & FontName & "<b>No of Days Delayed</b></font></td><td   " & Fld & " align = right><B>" & FontName & ShipmentRow.Item("SDD") & "</font></B></td></tr>"

            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "31</td><td " & Fld & " >" & FontName & "Fabric Lead Time Planned</font></td><td   " & Fld & " align = right>" & FontName & ShipmentRow.Item("SFLTP") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "32</td><td " & Fld & " >" & FontName & "Fabric Lead Time Actual</font></td><td   " & Fld & " align = right>" & FontName & ShipmentRow.Item("SFLTA") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "33</td><td " & Fld & " >" & FontName & "<b>Deviation %</b></td><td   " & Fld & " align = right><B>" & FontName & ShipmentRow.Item("SFDevPer") & "%</font></B></td></tr>"

            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "34</td><td " & Fld & " >" & FontName & "Production Lead Time Planned</td><td   " & Fld & " align = right>" & FontName & ShipmentRow.Item("SPLTP") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "35</td><td " & Fld & " >" & FontName & "Production Lead Time Actual</font></td><td   " & Fld & " align = right>" & FontName & ShipmentRow.Item("SPLTA") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "36</td><td " & Fld & " >" & FontName & "<b>Deviation %</b></font></td><td   " & Fld & " align = right><B>" & FontName & ShipmentRow.Item("SPDevPer") & "%</font></B></td></tr>"

            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "37</td><td " & Fld & " >" & FontName & "Buyer Order Qty</font></td><td   " & Fld & " align = right>" & FontName & ShipmentRow.Item("SBordQty") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "38</td><td " & Fld & " >" & FontName & "Actual Ship Qty</font></td><td   " & Fld & " align = right>" & FontName & ShipmentRow.Item("SAShipQty") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "39</td><td " & Fld & " >" & FontName & "<b>Short/Excess % Shipped as per Buyer PO</b></font></td><td   " & Fld & " align = right><B>" & FontName & ShipmentRow.Item("SEPer") & "%</font></B></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "40</td><td " & Fld & " >" & FontName & "<b>No of Times Final Shipment Rescreened (internal)</b></font></td><td   " & Fld & " align = right>" & FontName & ShipmentRow.Item("SNoTI") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "41</td><td " & Fld & " >" & FontName & "<b>No of Times Final Shipment Rescreened (Buyer)</b></font></td><td   " & Fld & " align = right>" & FontName & ShipmentRow.Item("SNoTB") & "</font></td></tr>"
            SRecon = SRecon & "</table>"
            ShipmentRow = Nothing
        End If
        ' The table shared by Profit and Expense is opened unconditionally here and closed after
        ' the Expense block. If both tables are missing, an empty bordered table is still written.
        SRecon = SRecon & "<br><table width = 450  border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white " & _
                         "width = 300>"
        ' The Profit value cells use colspan 2 so they line up with the four-column Expense rows
        ' that follow in the same table.
        If Ds.Tables.Contains("Profit") Then
            ProfitRow = Ds.Tables("Profit").Rows(0)
            SRecon = SRecon & "<tr><td   " & Fld & " colspan = 4 align = center><b>" & FontName & "PROFITABILITY STATEMENT</font></b></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center colspan = 2><b>" & FontName & "Particulars</b></font></td><td   " & Fld & " colspan = 2>" & FontName & "&nbsp;</font></td></tr>"


            ' Shipped quantity is rounded with Val and "#0", like the garment counts. Garment cost
            ' and the income figures are printed as stored.
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "42</td><td " & Fld & " >" & FontName & "Shipped Quantity(in pcs)</font></td><td   " & Fld & " colspan = 2 align = right>" & FontName & Format(Val(ProfitRow.Item("PSQty")), "#0") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "43</td><td " & Fld & " >" & FontName & "Garment Cost</font></td><td   " & Fld & " colspan = 2 align = right>" & FontName & ProfitRow.Item("PGarCost") & "</font></td></tr>"

            SRecon = SRecon & "<tr><td   " & Fld & " align = center colspan = 4><b>" & FontName & "Income</b></font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "44</td><td " & Fld & " >" & FontName & "Value Earned</font></td><td   " & Fld & "  colspan = 2 align = right>" & FontName & ProfitRow.Item("PIVE") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "45</td><td " & Fld & " >" & FontName & "Duty Drawback</b></td><td   " & Fld & " colspan = 2 align = right>" & FontName & ProfitRow.Item("PIDD") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & "46</td><td " & Fld & " >" & FontName & "<b>TOTAL INCOME</B></td><td   " & Fld & " colspan = 2 align = right><B>" & FontName & ProfitRow.Item("TOTAL") & "</font></B></td></tr>"

            ProfitRow = Nothing
        End If
        ' The Expense block also needs Profit. After the loop it reads Ds.Tables("Profit").Rows(0)
        ' directly, with no Contains check, for the total, deviation and profit/loss lines.
        If Ds.Tables.Contains("Expense") Then
            SRecon = SRecon & "<tr><td   " & Fld & " align = center colspan = 2><b>" & FontName & "Expenses</b></font></td><td   " & Fld & " align = center><b>" & FontName & "Actual</font></b></td><td   " & Fld & " align = center><b>" & FontName & "Costing</font></b></td></tr>"

            ' Writes one line per expense row, numbered from 47 upward: with three expense rows
            ' the lines are 47, 48 and 49. An empty Expense table writes only the header and the
            ' three closing lines.
            For I = 0 To Ds.Tables("Expense").Rows.Count - 1
                TotalFab = 0
                ExpenseRow = Ds.Tables("Expense").Rows(I)
                ' Each line shows the actual amount Amt and the costed amount CAmt side by side,
                ' under the Actual and Costing headers written above.
                SRecon = SRecon & "<tr><td   " & Fld & " align = center width = 10%>" & FontName & (47 + I).ToString & "</td><td   " & Fld & " width = 50%>" & FontName & ExpenseRow.Item("Expen") & "</font></td><td   " & Fld & " width = 20% align = right>" & FontName & ExpenseRow.Item("Amt") & "&nbsp;</font></td><td   " & Fld & " width = 20% align = right>" & FontName & ExpenseRow.Item("CAmt") & "</font></td></tr>"
                ' Adding Amt to a Double converts it implicitly, so a DBNull or non-numeric Amt
                ' throws here even though it was printed without error on the line above.
                TotalFab = TotalFab + ExpenseRow.Item("Amt")
                BalVal = BalVal + ExpenseRow.Item("Amt")
                ExpenseRow = Nothing
            Next

            ' The totals come from the Profit row, not from the loop. TotExpAct is printed as the
            ' data supplies it and is not compared with the listed amounts.
            ProfitRow = Ds.Tables("Profit").Rows(0)

            ' The totals continue the numbering after the last expense. With N expense rows they
            ' take 47+N, 48+N and 49+N, so three expenses give 50, 51 and 52.
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & (47 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & Fld & " ><b>" & FontName & "TOTAL EXPENSES ACTUAL</font></b></td><td   " & Fld & " align = right><b>" & FontName & ProfitRow.Item("TotExpAct") & "</font></b></td><td   " & Fld & " align = right><b>" & FontName & ProfitRow.Item("TotExp") & "</font></b></td></tr>"

            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & (48 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & Fld & " ><b>" & FontName & "DEVIATION FROM PLANNED EXPENSES</font></b></td><td   " & Fld & " align = right colspan = 2><b>" & FontName & ProfitRow.Item("EDEVplan") & "</font></b></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & (49 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & Fld & " ><b>" & FontName & "PROFIT/LOSS</font></b></td><td   " & Fld & " align = right colspan = 2><b>" & FontName & ProfitRow.Item("EPL") & "</font></b></td></tr>"

            ProfitRow = Nothing
        End If

        ' Closes the shared Profit/Expense table, which was opened before the Profit check.
        SRecon = SRecon & "</table>"

        ' CMT numbers continue from 50+N through 55+N, so with three expenses they run 53–58. The
        ' count is read from the Expense table, so this section also relies on Expense being
        ' present.
        If Ds.Tables.Contains("CMT") Then
            CMTRow = Ds.Tables("CMT").Rows(0)
            SRecon = SRecon & "<br><table  width = 450 border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white " & _
                         "width = 300>"
            SRecon = SRecon & "<tr><td   " & Fld & " colspan = 4 align = center><b>" & FontName & "CMT CALCULATION DETAILS</font></b></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center colspan = 2>" & FontName & "<b>Particulars</b></td><td   " & Fld & " align = center>" & FontName & "<b>Actual</b></font></td><td   " & Fld & " align = center>" & FontName & "<b>Costing</b></font></td></tr>"
            ' Each CMT line pairs an AC-prefixed actual column with a C-prefixed costing column.
            ' Only pieces per day (ACNP/CNP) is rounded with Val and "#0".
            SRecon = SRecon & "<tr><td   " & Fld & " width = 10% align = center>" & FontName & (50 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td   " & Fld & " width = 50%>" & FontName & "Garmen SAM</font></td><td   " & Fld & " width = 20% align = right>" & FontName & CMTRow.Item("ACGSam") & "</font></td><td   " & Fld & " width = 20% align = right>" & FontName & CMTRow.Item("CGSam") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & (51 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & Fld & " >" & FontName & "Sewing Efficiency</font></td><td   " & Fld & " align = right>" & FontName & CMTRow.Item("ACSE") & "</font></td><td   " & Fld & " align = right>" & FontName & CMTRow.Item("CSE") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & (52 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & Fld & " >" & FontName & "No of working minutes/day</font></td><td   " & Fld & " align = right>" & FontName & CMTRow.Item("ACNWM") & "</font></td><td   " & Fld & " align = right>" & FontName & CMTRow.Item("CNWM") & "</font></td></tr>"

            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & (53 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & Fld & " >" & FontName & "Pieces /day/machine</font></td><td   " & Fld & " align = right>" & FontName & Format(Val(CMTRow.Item("ACNP")), "#0") & "</font></td><td   " & Fld & " align = right>" & FontName & Format(Val(CMTRow.Item("CNP")), "#0") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & (54 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & Fld & " >" & FontName & "Cost /Machine /day (in INR)</font></td><td   " & Fld & " align = right>" & FontName & CMTRow.Item("ACCMD") & "</font></td><td   " & Fld & " align = right>" & FontName & CMTRow.Item("CCMD") & "</font></td></tr>"
            SRecon = SRecon & "<tr><td   " & Fld & " align = center>" & FontName & (55 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & Fld & " >" & FontName & "<b>Cost /piece (CMT)</b></td><td   " & Fld & " align = right><b>" & FontName & CMTRow.Item("ACMT") & "</font></b></td><td   " & Fld & " align = right><B>" & FontName & CMTRow.Item("CMT") & "</font></B></td></tr>"
            SRecon = SRecon & "</table>"
            CMTRow = Nothing
        End If
        ' The borderless signature block is always written at the bottom of the right column,
        ' whichever sections appeared.
        SRecon = SRecon & "<br><br><table  width = 450 border = 0 cellspacing = 0 bordercolorlight = gray bordercolordark = white " & _
                  "width = 300>"
        SRecon = SRecon & "<tr><td   " & Fld & " align = Center><b>" & FontName & "Reconcillated By : </font></b></td></tr>"
        SRecon = SRecon & "</table>"


        ' Closes the right layout cell, its row and the outer table. The result has an html
        ' element but no head or body.
        SRecon = SRecon & "</td></tr>"
        SRecon = SRecon & "</table>"
        SRecon = SRecon & "</html>"
        ' The complete markup goes back to the caller; this method stores nothing on the form.
        Return SRecon

    End Function

#End Region
#End Region


End Class
