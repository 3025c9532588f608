' Builds two HTML report sections for trim and garment job work from a DataTable, returning each
' as one string to be embedded by the caller. Both functions follow the same path: a centred
' title, a fourteen-column header, one table row per data row, then a footer row with the sum of
' all amounts. Consecutive rows sharing a job number are grouped by blanking the job-level cells
' after the first, so the input must already be ordered by JobNo. Option Strict Off lets the
' untyped column values convert implicitly to strings and integers.
Option Strict Off
Option Explicit On
Partial Module ModReport

    ''' <summary>
    ''' Accumulates the markup in the function's own return variable, so every line appends to the
    ''' result and the final value is returned without an explicit Return.
    ''' </summary>
    Public Function PrintHtmlTrimJobWork(ByVal DTT As DataTable) As String
        PrintHtmlTrimJobWork += ("<BR>")
        PrintHtmlTrimJobWork += "<center><font face ='Courier New' size=4><b>Trim Job Work</b></font></center>"
        ' The fixed 1300-pixel width and single-cell spacing keep the fourteen columns aligned on
        ' one line for printing.
        PrintHtmlTrimJobWork += ("<BR><table Border = 1 cellspacing=0 width = 1300 bordercolordark=white bordercolorlight=gray>")
        ' These fourteen header cells set the column order; each data row and the footer must emit
        ' exactly fourteen cells to stay aligned.
        PrintHtmlTrimJobWork += ("<Td><Font size=2> JobNo </Td>")
        PrintHtmlTrimJobWork += ("<Td ><Font Size=2>JobDate</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Job Del Dt</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Supplier</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Process</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Color Type</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Item Desc</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Unit</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Job Qty</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Dc Out Qty</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Dc In Qty</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Bal Rec</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Rate</Td>")
        PrintHtmlTrimJobWork += ("<Td><Font size=2>Amount</Td>")
        Dim i As Integer
        ' Holds the job number of the last row that printed its job-level cells, and drives the
        ' grouping test below.
        Dim PreJobNo As Integer
        Dim Total As Double
        Dim PreCust As String
        PreCust = ""
        Total = 0
        ' Reading row 0 here means the table must hold at least one row; an empty table fails at
        ' this line before any row is built.
        PreCust = DTT.Rows(0).Item("JobNo")
        ' Rows are emitted in table order, with no sorting, so grouping depends on the caller's
        ' row order.
        For i = 0 To DTT.Rows.Count - 1

            PrintHtmlTrimJobWork += ("<TR bordercolordark=White  bordercolorlight=Gray>")
            With DTT.Rows(i)
                ' And does not short-circuit, so the comparison also runs on row 0, but i > 0
                ' forces the first row to print in full. Example: JobNo values 5, 5, 7 give a full
                ' row, a row with four blank leading cells, then a full row.
                If i > 0 And PreJobNo = .Item("JobNo") Then
                    ' Blank cells keep the row at fourteen columns while visually merging it under
                    ' the previous job's number, date, delivery date and supplier.
                    PrintHtmlTrimJobWork += ("<Td><Font size=2>  &nbsp;</Td>")
                    PrintHtmlTrimJobWork += ("<Td ><Font Size=2> &nbsp;</Td>")
                    PrintHtmlTrimJobWork += ("<Td><Font size=2> &nbsp;</Td>")
                    PrintHtmlTrimJobWork += ("<Td><Font size=2> &nbsp;</Td>")
                Else
                    ' The trailing non-breaking space keeps a cell with empty text from collapsing
                    ' in the rendered table.
                    PrintHtmlTrimJobWork += "<Td><Font size=2>" & Trim(.Item("JobNo")) & " &nbsp;</Td>"
                    PrintHtmlTrimJobWork += "<Td ><Font Size=2>" & Trim(.Item("JobDt")) & " &nbsp;</Td>"
                    PrintHtmlTrimJobWork += "<Td><Font size=2>" & Trim(.Item("JobDelDt")) & " &nbsp;</Td>"
                    PrintHtmlTrimJobWork += "<Td><Font size=2>" & Trim(.Item("Supplier")) & " &nbsp;</Td>"
                    ' Updated only when a new job starts, so a job's run of rows is compared
                    ' against its first row.
                    PreJobNo = .Item("JobNo")
                End If
                PrintHtmlTrimJobWork += "<Td><Font size=2>" & Trim(.Item("Process")) & "&nbsp;</Td>"
                PrintHtmlTrimJobWork += "<Td><Font size=2>" & Trim(.Item("Color")) & "&nbsp;</Td>"
                PrintHtmlTrimJobWork += "<Td><Font size=2>" & Trim(.Item("ItemDesc")) & " &nbsp;</Td>"
                PrintHtmlTrimJobWork += "<Td><Font size=2>" & Trim(.Item("Unit")) & " &nbsp;</Td>"
                ' Val turns the value into a number, with non-numeric text giving 0, and "#0.00"
                ' rounds to two decimals, so 3.456 shows as 3.46 and 0.5 as 0.50.
                PrintHtmlTrimJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("JobQty")), "#0.00") & "</Td>"
                PrintHtmlTrimJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("DcOutQty")), "#0.00") & "</Td>"
                PrintHtmlTrimJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("DcInQty")), "#0.00") & "</Td>"
                PrintHtmlTrimJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("BalRec")), "#0.00") & "</Td>"
                PrintHtmlTrimJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("Rate")), "#0.00") & "</Td>"
                PrintHtmlTrimJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("Amount")), "#0.00") & "</Td>"
                ' The total adds the unrounded Val of each amount, so it can differ by a few
                ' hundredths from the sum of the two-decimal figures shown.
                Total += Val(.Item("Amount"))
            End With
            PrintHtmlTrimJobWork += "</TR>"
        Next
        ' The label cell spans thirteen columns so the total lands in the fourteenth, under the
        ' Amount header.
        PrintHtmlTrimJobWork += ("<TR bordercolordark=White  bordercolorlight=Gray ><Td  ColSpan = 13 align = Right><Font size=2><B>Total </B>&nbsp;</Td>")
        ' Total is already a Double; it is formatted to two decimals like the per-row amounts.
        PrintHtmlTrimJobWork += "<Td align = Right><Font size=2><B>" & Format(Val(Total), "#0.00") & "</B></Td></TR>"
        PrintHtmlTrimJobWork += ("</Table>")
    End Function

    ''' <summary>
    ''' Produces the same layout, grouping and totalling as the trim report, differing only in its
    ''' title; a change to one usually needs the same change in the other.
    ''' </summary>
    Public Function PrintHtmlGarmentJobWork(ByVal DGT As DataTable) As String
        PrintHtmlGarmentJobWork += ("<BR>")
        PrintHtmlGarmentJobWork += "<center><font face ='Courier New' size=4><b>Garment Job Work</b></font></center>"
        PrintHtmlGarmentJobWork += ("<BR><table Border = 1 cellspacing=0 width = 1300 bordercolordark=white bordercolorlight=gray>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2> JobNo </Td>")
        PrintHtmlGarmentJobWork += ("<Td ><Font Size=2>JobDate</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Job Del Dt</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Supplier</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Process</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Color Type</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Item Desc</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Unit</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Job Qty</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Dc Out Qty</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Dc In Qty</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Bal Rec</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Rate</Td>")
        PrintHtmlGarmentJobWork += ("<Td><Font size=2>Amount</Td>")
        Dim i As Integer
        Dim PreJobNo As Integer
        Dim Total As Double
        Dim PreCust As String
        PreCust = ""
        Total = 0
        ' As in the trim report, the table must contain at least one row.
        PreCust = DGT.Rows(0).Item("JobNo")
        For i = 0 To DGT.Rows.Count - 1

            PrintHtmlGarmentJobWork += ("<TR bordercolordark=White  bordercolorlight=Gray>")
            With DGT.Rows(i)
                ' Grouping depends on DGT being ordered by JobNo; non-adjacent rows of the same
                ' job each print their job-level cells.
                If i > 0 And PreJobNo = .Item("JobNo") Then
                    PrintHtmlGarmentJobWork += ("<Td><Font size=2>  &nbsp;</Td>")
                    PrintHtmlGarmentJobWork += ("<Td ><Font Size=2> &nbsp;</Td>")
                    PrintHtmlGarmentJobWork += ("<Td><Font size=2> &nbsp;</Td>")
                    PrintHtmlGarmentJobWork += ("<Td><Font size=2> &nbsp;</Td>")
                Else
                    PrintHtmlGarmentJobWork += "<Td><Font size=2>" & Trim(.Item("JobNo")) & " &nbsp;</Td>"
                    PrintHtmlGarmentJobWork += "<Td ><Font Size=2>" & Trim(.Item("JobDt")) & " &nbsp;</Td>"
                    PrintHtmlGarmentJobWork += "<Td><Font size=2>" & Trim(.Item("JobDelDt")) & " &nbsp;</Td>"
                    PrintHtmlGarmentJobWork += "<Td><Font size=2>" & Trim(.Item("Supplier")) & " &nbsp;</Td>"
                    PreJobNo = .Item("JobNo")
                End If
                PrintHtmlGarmentJobWork += "<Td><Font size=2>" & Trim(.Item("Process")) & "&nbsp;</Td>"
                PrintHtmlGarmentJobWork += "<Td><Font size=2>" & Trim(.Item("Color")) & "&nbsp;</Td>"
                PrintHtmlGarmentJobWork += "<Td><Font size=2>" & Trim(.Item("ItemDesc")) & " &nbsp;</Td>"
                PrintHtmlGarmentJobWork += "<Td><Font size=2>" & Trim(.Item("Unit")) & " &nbsp;</Td>"
                PrintHtmlGarmentJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("JobQty")), "#0.00") & "</Td>"
                PrintHtmlGarmentJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("DcOutQty")), "#0.00") & "</Td>"
                PrintHtmlGarmentJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("DcInQty")), "#0.00") & "</Td>"
                PrintHtmlGarmentJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("BalRec")), "#0.00") & "</Td>"
                PrintHtmlGarmentJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("Rate")), "#0.00") & "</Td>"
                PrintHtmlGarmentJobWork += "<Td align = Right><Font size=2>" & Format(Val(.Item("Amount")), "#0.00") & "</Td>"
                ' Non-numeric or empty amounts add 0 through Val rather than stopping the report.
                Total += Val(.Item("Amount"))
            End With
            PrintHtmlGarmentJobWork += "</TR>"
        Next
        ' Thirteen spanned columns plus the total cell match the fourteen header columns.
        PrintHtmlGarmentJobWork += ("<TR bordercolordark=White  bordercolorlight=Gray ><Td  ColSpan = 13 align = Right><Font size=2><B>Total </B>&nbsp;</Td>")
        PrintHtmlGarmentJobWork += "<Td align = Right><Font size=2><B>" & Format(Val(Total), "#0.00") & "</B></Td></TR>"
        PrintHtmlGarmentJobWork += ("</Table>")
    End Function

End Module
