' Turns a DataSet of query results into one HTML string for an order reconciliation report, built
' entirely by string concatenation in a single function on the report-selection form. The tables
' arrive in pairs: each even-indexed table carries, in its first cell, the name for the table
' after it. The function renames the tables first so that every later section can look up its data
' by name. Style, fabric and garment sections fill the left cell of a two-column layout table,
' while shipment, profitability, expenses and CMT fill the right cell. Item numbers run on from
' one section to the next, and every number from the expense rows onward shifts with the count of
' expense rows.
#Region " Imports "

Imports System.Data.SqlClient
Imports System.Math

#End Region

Partial Public Class FrmReportSel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the whole report as an HTML fragment. The result is built in the function's own
    ''' return variable, which starts as Nothing and grows by one concatenation per piece of markup.
    ''' The caller must pass a DataSet whose tables come in name/data pairs. Nothing here displays
    ''' or prints the string; it is only returned.
    ''' </summary>
    Private Function PrintRecon(ByVal Ds As DataSet) As String

        ' i starts the renaming loop at table 0 and is reused later as the row index of the
        ' Expense loop.
        Dim i As Integer = 0
        Dim TP As Double
        Dim j As Integer
        Dim SHdrCriteria As String
        Dim SHdr As String
        ' T is the index of the last table. With four tables, T is 3 and the loop runs for j = 0
        ' and j = 2, naming table 1 from table 0's first cell and table 3 from table 2's. An empty
        ' DataSet gives T = -1, so the loop is skipped and no section table is found later.
        Dim T As Integer = Ds.Tables.Count - 1
        ' The table count must be even, because each step reads table j + 1 as well as table j.
        For j = i To T Step 2
            ' Setting TableName is what lets the Contains checks and the Tables(name) lookups
            ' below find the data. The name cells must be distinct, since a DataSet refuses two
            ' tables with the same name, and each naming table needs at least one row. The naming
            ' tables keep their default names.
            Ds.Tables(j + 1).TableName = Ds.Tables(j).Rows(0)(0)
        Next

        ' SHdrCriteria is an inline style attribute for 6pt text. Chr(34) supplies the double
        ' quotes around the style value, and the trailing space lets it sit between other
        ' attributes. It is placed in the table cells throughout the report.
        SHdrCriteria = "style=" & Chr(34) & "FONT-SIZE: 6pt" & Chr(34) & " "
        ' SHdr opens a Verdana font tag; cells put it before their text and most close it with
        ' </font>.
        SHdr = "<font face = verdana >"


        ' The first concatenation works on the still-empty return value, which VB treats as an
        ' empty string, so the report starts with the html tag.
        PrintRecon = PrintRecon & "<html>"
        PrintRecon = PrintRecon & "<H4 align = center><u>ORDER RECONCILLATION REPORT</u></H4>"
        ' The header table is closed at once and sits above the two-column layout, so the date
        ' line prints whichever sections follow.
        PrintRecon = PrintRecon & "<table  width = 950 border = 0 cellspacing = 0 bordercolorlight = gray bordercolordark = white >"
        ' The single right-aligned cell shows the print date, taken from the machine clock and
        ' formatted with the current culture's short date pattern.
        PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = right><b>" & SHdr & "Date: " & Now.ToShortDateString & "</font></b></td></tr>"
        PrintRecon = PrintRecon & "</table>"


        ' Each section is optional and printed only when a table of that name came back. Only the
        ' first row is read, so a named table must hold at least one row.
        ' This opens the outer two-column layout table and its left cell. Style, fabric and
        ' garment go on the left. The matching closing tags are written at the very end of the
        ' function.
        PrintRecon = PrintRecon & "<table border = 0 width = 1000>"
        ' This is the left cell of the outer row; valign=top keeps the left stack of tables level
        ' with the top of the right stack.
        PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td " & SHdrCriteria & "   align=left valign=top>"
        ' Style needs the columns Buyer, Style, ArtNo, Garment, OrderNo, Qty and DelvDt; a missing
        ' column makes the DataRow lookup throw.
        If Ds.Tables.Contains("Style") = True Then
            Dim drStyle As DataRow
            drStyle = Ds.Tables("Style").Rows(0)

            ' Each detail table has three columns: a running item number at 10%, the label at 60%
            ' and the value at 30%. The widths are set on the first data row and the rows under it
            ' follow them.
            PrintRecon = PrintRecon & "<br><table width = 450 border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 300>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & "   " & SHdrCriteria & " colspan = 3 align = center><b>" & SHdr & "STYLE DETAILS</font></td></b></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & "   " & SHdrCriteria & " align = center width = 10%>" & SHdr & "1</td><td   " & SHdrCriteria & " width = 60%>" & SHdr & "Buyer</font></td><td   " & SHdrCriteria & "  width = 30% align = center>" & SHdr & drStyle("Buyer") & "</font></td></tr>"
            ' Style and ArtNo share one cell, so a style 123 with article 45 shows as 123/45.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "2</td><td " & SHdrCriteria & " >" & SHdr & "Style/ArtNo</font></td><td   " & SHdrCriteria & " align = center>" & SHdr & drStyle("Style") & "/" & drStyle("ArtNo") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "3</td><td " & SHdrCriteria & " >" & SHdr & "Garment Description</font></td><td   " & SHdrCriteria & " align = center>" & SHdr & drStyle("Garment") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "4</td><td " & SHdrCriteria & " >" & SHdr & "Order Number</font></td><td   " & SHdrCriteria & " align = center>" & SHdr & drStyle("OrderNo") & "</font></td></tr>"
            ' Values in this section are printed as stored, with no number or date formatting.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "5</td><td " & SHdrCriteria & " >" & SHdr & "Order Quantity (Pcs)</font></td><td   " & SHdrCriteria & " align = center>" & SHdr & drStyle("Qty") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "6</td><td " & SHdrCriteria & " >" & SHdr & "Delivery Date</font></td><td   " & SHdrCriteria & " align = center>" & SHdr & drStyle("DelvDt") & "</font></td></tr>"
            ' Each section table is closed inside its own If block, so a missing section leaves no
            ' unmatched table tags.
            PrintRecon = PrintRecon & "</table>"
            drStyle = Nothing
        End If

        ' Fabric needs FGConsCost, FReqMtrs, FOrd, FSE, FSEper, FRec, FSERQ, FRecPer and Fiss.
        ' Quantities are printed as they come from the table, so any rounding must already be done
        ' in the data.
        If Ds.Tables.Contains("Fabric") = True Then
            Dim drFabric As DataRow
            drFabric = Ds.Tables("Fabric").Rows(0)

            PrintRecon = PrintRecon & "<br><table width = 450  border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 300>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " colspan = 3 align = center><b>" & SHdr & "FABRIC DETAILS</font></b></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " width = 10% align = center>" & SHdr & "7</td><td   " & SHdrCriteria & " NoWrap width = 60%>" & SHdr & "Garment Consumption as in costing(in mts)</font></td><td   " & SHdrCriteria & "  width = 30% align = right>" & SHdr & drFabric("FGConsCost") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "8</td><td " & SHdrCriteria & " >" & SHdr & "Fabric Requirement(in mts)</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drFabric("FReqMtrs") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "9</td><td " & SHdrCriteria & " >" & SHdr & "Fabric Ordered(in mts)</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drFabric("FOrd") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "10</td><td " & SHdrCriteria & " >" & SHdr & "Short/Excess Quantity Ordered(in mts)</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drFabric("FSE") & "</font></td></tr>"
            ' The percent sign is text appended after the value: a stored 4.5 shows as 4.5%, and a
            ' stored fraction such as 0.045 would show as 0.045%.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "11</td><td " & SHdrCriteria & " >" & SHdr & "<b>Short/Excess % Ordered</b></font></td><td   " & SHdrCriteria & " align = right><B>" & SHdr & drFabric("FSEper") & "%</font></B></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "12</td><td " & SHdrCriteria & " >" & SHdr & "Fabric Received(in mts)</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drFabric("FRec") & "</font></td></tr>"
            ' The trailing &nbsp; keeps the cell non-empty when FSERQ is blank.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "13</td><td " & SHdrCriteria & " >" & SHdr & "Short/Excess Quantity Received (in mts)</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drFabric("FSERQ") & "&nbsp;</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "14</td><td " & SHdrCriteria & " >" & SHdr & "<b>Short/Excess % Received</b></font></td><td   " & SHdrCriteria & " align = right><B>" & SHdr & drFabric("FRecPer") & "%</font></B></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "15</td><td " & SHdrCriteria & " >" & SHdr & "Fabric Issued To Cutting(in mts)</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drFabric("Fiss") & "</font></td></tr>"
            PrintRecon = PrintRecon & "</table>"
            drFabric = Nothing
        End If
        ' Garment needs GQCut, GQIssSew, GQIssPer, GCutRejPer, GIssFin, GSE, GRejPer, GSQty, GSES,
        ' GFPRejPer, GNRej and GNRejPer. Piece counts go through Format(Val(...), "#0"), while the
        ' rejection percentages are printed as stored.
        If Ds.Tables.Contains("Garment") = True Then
            Dim drGarment As DataRow
            drGarment = Ds.Tables("Garment").Rows(0)
            PrintRecon = PrintRecon & "<br><table width = 450  border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 300>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " colspan = 3 align = center><b>" & SHdr & "GARMENT DETAILS(in details in pieces)</font></b></td></tr>"
            ' Val turns the stored value into a Double, and the #0 pattern rounds it to a whole
            ' number without digit grouping. For example, 1234.6 prints as 1235, and zero still
            ' prints as 0 because of the 0 placeholder.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " width = 10% align = center>" & SHdr & "16</td><td   " & SHdrCriteria & " width = 60%><b>" & SHdr & "Garment Quantity Cuttable(in pcs)</font></b></td><td   " & SHdrCriteria & " width = 30% align = right><b>" & SHdr & Format(Val(drGarment("GQCut")), "#0") & "</font></b></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "17</td><td " & SHdrCriteria & " >" & SHdr & "Garment Quantity Issued to Sewing</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & Format(Val(drGarment("GQIssSew")), "#0") & "</font></td></tr>"
            ' Item 18 shows GQIssPer through the same whole-number format as the counts, so a
            ' value of 2.4 there prints as 2.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "18</td><td " & SHdrCriteria & " >" & SHdr & "Short/Excess Quantity Issued</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & Format(Val(drGarment("GQIssPer")), "#0") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "19</td><td " & SHdrCriteria & " >" & SHdr & "<b>Cutting Rejection %</b></font></td><td   " & SHdrCriteria & " align = right><B>" & SHdr & drGarment("GCutRejPer") & "%</font></B></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "20</td><td " & SHdrCriteria & " >" & SHdr & "Garment Quantity Issued to Finishing</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & Format(Val(drGarment("GIssFin")), "#0") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "21</td><td " & SHdrCriteria & " >" & SHdr & "Short/Excess Quantity Issued</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & Format(Val(drGarment("GSE")), "#0") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "22</td><td " & SHdrCriteria & " >" & SHdr & "<b>Sewing Rejection %</b></font></td><td   " & SHdrCriteria & " align = right><B>" & SHdr & drGarment("GRejPer") & "%</font></B></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "23</td><td " & SHdrCriteria & " >" & SHdr & "Shipped Quantity</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & Format(Val(drGarment("GSQty")), "#0") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "24</td><td " & SHdrCriteria & " >" & SHdr & "Short /Excess Quantity Shipped</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & Format(Val(drGarment("GSES")), "#0") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "25</td><td " & SHdrCriteria & " >" & SHdr & "<b>Finished & Packing Rejection %</font></td><td   " & SHdrCriteria & " align = right><B>" & SHdr & drGarment("GFPRejPer") & "%</font></B></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "26</td><td " & SHdrCriteria & " >" & SHdr & "Net Rejection</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & Format(Val(drGarment("GNRej")), "#0") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "27</td><td " & SHdrCriteria & " >" & SHdr & "<b>Net Rejection %</b></font></td><td   " & SHdrCriteria & " align = right><B>" & SHdr & drGarment("GNRejPer") & "%</font></B></td></tr>"
            PrintRecon = PrintRecon & "</table>"
            drGarment = Nothing
        End If

        ' Closing the left cell here and opening the right one splits the report into its two
        ' columns; every section from Shipment onward goes into this right cell.
        PrintRecon = PrintRecon & "</td>"
        PrintRecon = PrintRecon & "<td   " & SHdrCriteria & " align=left valign=top>"

        ' Shipment needs SBDT, SADT, SDD, SFLTP, SFLTA, SFDevPer, SPLTP, SPLTA, SPDevPer,
        ' SBordQty, SAShipQty, SEPer, SNoTI and SNoTB, all printed as stored. Items 28 to 41
        ' continue the numbering from the Garment section.
        If Ds.Tables.Contains("Shipment") = True Then

            Dim drShipment As DataRow
            drShipment = Ds.Tables("Shipment").Rows(0)
            PrintRecon = PrintRecon & "<br><table  width = 450 border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 300>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " colspan = 3 align = center><b>" & SHdr & "SHIPMENT PERFORMANCE</font></b></td></tr>"
            ' Both dates are concatenated as stored values, so no date format is applied here.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " width = 10% align = center>" & SHdr & "28</td><td   " & SHdrCriteria & " width = 60%>" & SHdr & "Buyer Delivery Date</font></td><td   " & SHdrCriteria & " width = 30% align = right>" & SHdr & drShipment("SBDT") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "29</td><td " & SHdrCriteria & " >" & SHdr & "Actual Ship Date</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drShipment("SADT") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "30</td><td " & SHdrCriteria & " >" & SHdr & "<b>No of Days Delayed</b></font></td><td   " & SHdrCriteria & " align = right><B>" & SHdr & drShipment("SDD") & "</font></B></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "31</td><td " & SHdrCriteria & " >" & SHdr & "Fabric Lead Time Planned</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drShipment("SFLTP") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "32</td><td " & SHdrCriteria & " >" & SHdr & "Fabric Lead Time Actual</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drShipment("SFLTA") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "33</td><td " & SHdrCriteria & " >" & SHdr & "<b>Deviation %</b></td><td   " & SHdrCriteria & " align = right><B>" & SHdr & drShipment("SFDevPer") & "%</font></B></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "34</td><td " & SHdrCriteria & " >" & SHdr & "Production Lead Time Planned</td><td   " & SHdrCriteria & " align = right>" & SHdr & drShipment("SPLTP") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "35</td><td " & SHdrCriteria & " >" & SHdr & "Production Lead Time Actual</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drShipment("SPLTA") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "36</td><td " & SHdrCriteria & " >" & SHdr & "<b>Deviation %</b></font></td><td   " & SHdrCriteria & " align = right><B>" & SHdr & drShipment("SPDevPer") & "%</font></B></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "37</td><td " & SHdrCriteria & " >" & SHdr & "Buyer Order Qty</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drShipment("SBordQty") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "38</td><td " & SHdrCriteria & " >" & SHdr & "Actual Ship Qty</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drShipment("SAShipQty") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "39</td><td " & SHdrCriteria & " >" & SHdr & "<b>Short/Excess % Shipped as per Buyer PO</b></font></td><td   " & SHdrCriteria & " align = right><B>" & SHdr & drShipment("SEPer") & "%</font></B></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "40</td><td " & SHdrCriteria & " >" & SHdr & "<b>No of Times Final Shipment Rescreened (internal)</b></font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drShipment("SNoTI") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "41</td><td " & SHdrCriteria & " >" & SHdr & "<b>No of Times Final Shipment Rescreened (Buyer)</b></font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drShipment("SNoTB") & "</font></td></tr>"
            PrintRecon = PrintRecon & "</table>"
            drShipment = Nothing
        End If


        ' The profitability table is opened even when there is no Profit table. The Profit and
        ' Expense blocks below therefore add rows to one shared four-column table, which is closed
        ' after the Expense block. With neither table present, an empty bordered table is still
        ' written.
        PrintRecon = PrintRecon & "<br><table width = 450  border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 300>"
        If Ds.Tables.Contains("Profit") = True Then

            Dim drProfit As DataRow
            drProfit = Ds.Tables("Profit").Rows(0)
            ' Headings here span four columns because the Expense rows need separate Actual and
            ' Costing columns. Rows with a single value span the last two columns with colspan 2.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " colspan = 4 align = center><b>" & SHdr & "PROFITABILITY STATEMENT</font></b></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center colspan = 2><b>" & SHdr & "Particulars</b></font></td><td   " & SHdrCriteria & " colspan = 2>" & SHdr & "&nbsp;</font></td></tr>"
            ' Shipped quantity uses the same whole-number rounding as the garment counts, so 500.4
            ' prints as 500.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "42</td><td " & SHdrCriteria & " >" & SHdr & "Shipped Quantity(in pcs)</font></td><td   " & SHdrCriteria & " colspan = 2 align = right>" & SHdr & Format(Val(drProfit("PSQty")), "#0") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "43</td><td " & SHdrCriteria & " >" & SHdr & "Garment Cost</font></td><td   " & SHdrCriteria & " colspan = 2 align = right>" & SHdr & drProfit("PGarCost") & "</font></td></tr>"
            ' The Income sub-heading spans all four columns and carries no item number.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center colspan = 4><b>" & SHdr & "Income</b></font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "44</td><td " & SHdrCriteria & " >" & SHdr & "Value Earned</font></td><td   " & SHdrCriteria & "  colspan = 2 align = right>" & SHdr & drProfit("PIVE") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "45</td><td " & SHdrCriteria & " >" & SHdr & "Duty Drawback</b></td><td   " & SHdrCriteria & " colspan = 2 align = right>" & SHdr & drProfit("PIDD") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & "46</td><td " & SHdrCriteria & " >" & SHdr & "<b>TOTAL INCOME</B></td><td   " & SHdrCriteria & " colspan = 2 align = right><B>" & SHdr & drProfit("TOTAL") & "</font></B></td></tr>"
            drProfit = Nothing
        End If

        ' The Expense block also reads the Profit table, since the totals after the loop come from
        ' Profit's first row. The Expense table may hold any number of rows, each printed as a
        ' numbered line.
        If Ds.Tables.Contains("Expense") = True Then
            Dim TT As Double
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center colspan = 2><b>" & SHdr & "Expenses</b></font></td><td   " & SHdrCriteria & " align = center><b>" & SHdr & "Actual</font></b></td><td   " & SHdrCriteria & " align = center><b>" & SHdr & "Costing</font></b></td></tr>"
            Dim drExp As Data.DataRow
            ' Expense item numbers start at 47, right after TOTAL INCOME at 46, and grow with the
            ' row index: with three expense rows they are 47, 48 and 49.
            For i = 0 To Ds.Tables("Expense").Rows.Count - 1
                TT = 0
                drExp = Ds.Tables("Expense").Rows(i)
                ' Amt is the actual figure and CAmt is the costing figure. The &nbsp; after Amt
                ' keeps that cell non-empty when the amount is blank.
                PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center width = 10%>" & SHdr & (47 + i).ToString & "</td><td   " & SHdrCriteria & " width = 50%>" & SHdr & drExp("Expen") & "</font></td><td   " & SHdrCriteria & " width = 20% align = right>" & SHdr & drExp("Amt") & "&nbsp;</font></td><td   " & SHdrCriteria & " width = 20% align = right>" & SHdr & drExp("CAmt") & "</font></td></tr>"
                If Not drExp.IsNull("Amt") Then
                    TT = TT + drExp("Amt")
                    TP = TP + drExp("Amt")
                End If
                drExp = Nothing
            Next
            ' The totals come from the Profit table, not from the rows printed above, so TotExpAct
            ' and TotExp must already agree with the Expense rows in the data.
            Dim drProfit As DataRow
            drProfit = Ds.Tables("Profit").Rows(0)
            ' Numbers continue after the last expense row: with three expense rows, total expenses
            ' is 50, deviation is 51 and profit or loss is 52.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & (47 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & SHdrCriteria & " ><b>" & SHdr & "TOTAL EXPENSES ACTUAL</font></b></td><td   " & SHdrCriteria & " align = right><b>" & SHdr & drProfit("TotExpAct") & "</font></b></td><td   " & SHdrCriteria & " align = right><b>" & SHdr & drProfit("TotExp") & "</font></b></td></tr>"
            ' Deviation and profit or loss each span both value columns, so only one figure is
            ' shown for each.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & (48 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & SHdrCriteria & " ><b>" & SHdr & "DEVIATION FROM PLANNED EXPENSES</font></b></td><td   " & SHdrCriteria & " align = right colspan = 2><b>" & SHdr & drProfit("EDEVplan") & "</font></b></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & (49 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & SHdrCriteria & " ><b>" & SHdr & "PROFIT/LOSS</font></b></td><td   " & SHdrCriteria & " align = right colspan = 2><b>" & SHdr & drProfit("EPL") & "</font></b></td></tr>"
            drProfit = Nothing
        End If
        PrintRecon = PrintRecon & "</table>"

        ' CMT needs ACGSam, CGSam, ACSE, CSE, ACNWM, CNWM, ACNP, CNP, ACCMD, CCMD, ACMT and CMT,
        ' in actual and costing pairs. Its item numbers are offset by the Expense row count, so an
        ' Expense table must exist whenever CMT does.
        If Ds.Tables.Contains("CMT") = True Then
            Dim drCMTP As DataRow
            drCMTP = Ds.Tables("CMT").Rows(0)
            PrintRecon = PrintRecon & "<br><table  width = 450 border = 1 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 300>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " colspan = 4 align = center><b>" & SHdr & "CMT CALCULATION DETAILS</font></b></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center colspan = 2>" & SHdr & "<b>Particulars</b></td><td   " & SHdrCriteria & " align = center>" & SHdr & "<b>Actual</b></font></td><td   " & SHdrCriteria & " align = center>" & SHdr & "<b>Costing</b></font></td></tr>"
            ' Numbering starts at 50 plus the expense row count, one past profit or loss. With
            ' three expense rows, the CMT items run from 53 to 58.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " width = 10% align = center>" & SHdr & (50 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td   " & SHdrCriteria & " width = 50%>" & SHdr & "Garmen SAM</font></td><td   " & SHdrCriteria & " width = 20% align = right>" & SHdr & drCMTP("ACGSam") & "</font></td><td   " & SHdrCriteria & " width = 20% align = right>" & SHdr & drCMTP("CGSam") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & (51 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & SHdrCriteria & " >" & SHdr & "Sewing Efficiency</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drCMTP("ACSE") & "</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drCMTP("CSE") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & (52 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & SHdrCriteria & " >" & SHdr & "No of working minutes/day</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drCMTP("ACNWM") & "</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drCMTP("CNWM") & "</font></td></tr>"
            ' Pieces per day per machine are rounded to whole numbers in both columns, so an
            ' actual of 41.7 prints as 42. The other CMT values print as stored.
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & (53 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & SHdrCriteria & " >" & SHdr & "Pieces /day/machine</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & Format(Val(drCMTP("ACNP")), "#0") & "</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & Format(Val(drCMTP("CNP")), "#0") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & (54 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & SHdrCriteria & " >" & SHdr & "Cost /Machine /day (in INR)</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drCMTP("ACCMD") & "</font></td><td   " & SHdrCriteria & " align = right>" & SHdr & drCMTP("CCMD") & "</font></td></tr>"
            PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = center>" & SHdr & (55 + Ds.Tables("Expense").Rows.Count).ToString & "</td><td " & SHdrCriteria & " >" & SHdr & "<b>Cost /piece (CMT)</b></td><td   " & SHdrCriteria & " align = right><b>" & SHdr & drCMTP("ACMT") & "</font></b></td><td   " & SHdrCriteria & " align = right><B>" & SHdr & drCMTP("CMT") & "</font></B></td></tr>"
            PrintRecon = PrintRecon & "</table>"
            drCMTP = Nothing
        End If

        ' The borderless signature block is always printed, even when every section above is
        ' missing, and holds only the label for the person who reconciled the order.
        PrintRecon = PrintRecon & "<br><br><table  width = 450 border = 0 cellspacing = 0 bordercolorlight = gray bordercolordark = white width = 300>"

        PrintRecon = PrintRecon & "<TR bordercolordark=White  bordercolorlight=Gray><td   " & SHdrCriteria & " align = Center><b>" & SHdr & "Reconcillated By : </font></b></td></tr>"
        PrintRecon = PrintRecon & "</table>"

        ' This closes the right cell, the outer row and the outer layout table opened before the
        ' Style block. The result has no head or body element; it is only the html wrapper around the
        ' tables.
        PrintRecon = PrintRecon & "</td></tr>"
        PrintRecon = PrintRecon & "</table>"
        PrintRecon = PrintRecon & "</html>"
    End Function

End Class
