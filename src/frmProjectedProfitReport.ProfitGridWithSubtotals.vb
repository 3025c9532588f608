' Builds a projected-profit grid from a DataSet, grouping order rows by buyer group and then by
' buyer, with a subtotal row after each buyer and each group and the grand total kept in the first
' data row. A single method does all the work: it walks T6, T7 and the first table in nested
' order, and uses T2 and T3 to build comma-joined order, model and factory lists for each order.
' Every order row adds to three sets of running totals at once. Buyer and group totals are written
' and reset as each level closes, while the grand total is written only after all loops finish;
' any exception stops the build and is shown in a message box.
Imports System.Drawing.Color
Imports System.Math

Imports System.Drawing.Printing
Imports FPUSpreadADO

Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

#Region " Spreadsheet Initialization "

   
    ''' <summary>
    ''' Fills GrdDetails from NewDS, starting from a one-row grid. It expects tables T6 (buyer
    ''' groups), T7 (buyers with BuyerGroupId), the first table (order rows with BuyerId) and T2,
    ''' and it uses T3 only if present. Rows appear in group, then buyer, then order order, each
    ''' buyer block followed by its total row and each group by its total row.
    ''' </summary>
    Public Sub ProjectedProfitReport_New(ByVal NewDS As DataSet)

        DS = New DataSet
        ' DS ends up pointing at the caller's DataSet, so the tables read below, and any later use
        ' of DS in this form, see that same object.
        DS = NewDS

        Dim dr() As DataRow
        Dim dt() As DataRow
        Dim dt1() As DataRow
        Dim dt2() As DataRow
        Dim iTr As Integer


        With GrdDetails

            ' Grand totals over every order row written; they fill row 1 once all groups are done.
            Dim x_TotalOrderQty As Double = 0
            Dim x_TotalFactoryValue As Double = 0
            Dim x_TotalBuyerValue As Double = 0
            Dim x_TotalProfitPer As Double = 0
            Dim x_TotalPrjProfit As Double = 0
            Dim x_TotalPrjNo As Double = 0
            Dim x_ProfitValue As Double = 0

            ' Per-buyer totals, written to the orange row after each buyer's orders and then
            ' zeroed.
            Dim Per_TotalOrderQty As Double = 0
            Dim Per_TotalFactoryValue As Double = 0
            Dim Per_TotalBuyerValue As Double = 0
            Dim Per_TotalProfitPer As Double = 0
            Dim Per_TotalPrjProfit As Double = 0
            Dim Per_TotalPrjNo As Double = 0
            Dim Per_TotalProfitValue As Double = 0


            ' Per-group totals, written to the aqua row after each buyer group and then zeroed.
            Dim GroupTotalOrderQty As Double = 0
            Dim GroupTotalFactoryValue As Double = 0
            Dim GroupTotalBuyerValue As Double = 0
            Dim GroupTotalProfitPer As Double = 0
            Dim GroupTotalPrjProfit As Double = 0
            Dim GroupTotalPrjNo As Double = 0
            Dim GroupTotalProfitValue As Double = 0
            ' Counts the group's order rows so the group Profit% can be an average; the buyer
            ' level divides by dt.Length instead.
            Dim GroupTotalRowCount As Double = 0

            ' Only row 1 is kept. It is left for the grand total, so the first order row lands in
            ' row 2.
            .MaxRows = 1
            .MaxCols = 27

            With GrdDetails
                .Row = 0

                .Col = 1 : .Text = "Slno" : .set_ColWidth(1, 4)
                .Col = 2 : .Text = "Buyer"
                .Col = 3 : .Text = "Season" : .set_ColWidth(3, 10)
                .Col = 4 : .Text = "Order Received Date" : .set_ColWidth(4, 8)
                .Col = 5 : .Text = "Lc Received Date" : .set_ColWidth(5, 8)
                .Col = 6 : .Text = "Ipono / Style" : .set_ColWidth(6, 15)
                .Col = 7 : .Text = "Pono"
                .Col = 8 : .Text = "Model/Article" : .set_ColWidth(8, 12)
                .Col = 9 : .Text = "Factory" : .set_ColWidth(9, 15)
                .Col = 10 : .Text = "Description" : .set_ColWidth(10, 15)
                .Col = 11 : .Text = "Fabric Description" : .set_ColWidth(11, 15)
                .Col = 12 : .Text = "Order Quantity"
                .Col = 13 : .Text = "Factory Price"
                .Col = 14 : .Text = "Buyer Price"
                .Col = 15 : .Text = "Factory Value" : .set_ColWidth(15, 10)
                .Col = 16 : .Text = "Buyer Value" : .set_ColWidth(16, 10)
                .Col = 17 : .Text = "Profit%"
                .Col = 18 : .Text = "Profit/Pc in US$"
                .Col = 19 : .Text = "Total Profit Projected" : .set_ColWidth(19, 10)

                .Col = 20 : .Text = "Shipped Quantity."
                .Col = 21 : .Text = "Balance To Ship" : .set_ColWidth(21, 10)
                .Col = 22 : .Text = "Total Profit Actual" : .set_ColWidth(22, 10)

                .Col = 23 : .Text = "Buyer ShipDate"
                .Col = 24 : .Text = "Factory ShipDate"
                .Col = 25 : .Text = "Actual Ship Date"
                .Col = 26 : .Text = "Ship Mode"
                .Col = 27 : .Text = "Remarks"

            End With


            Try
                Dim inti As Integer
                Dim i As Integer



                ' Outer level: one pass per buyer group row in T6, ending with that group's total
                ' row.
                For iTr = 0 To DS.Tables("T6").Rows.Count - 1

                    ' Buyers whose BuyerGroupId matches the current group, in the order Select
                    ' returns them.
                    dr = DS.Tables("T7").Select("BuyerGroupId='" & DS.Tables("T6").Rows(iTr).Item("BuyerGroupId") & "'")

                    For inti = 0 To dr.Length - 1

                        ' Open PO Schedule
                        dt = DS.Tables(0).Select("BuyerId='" & dr(inti).Item("BuyerId") & "'")

                        ' One grid row per order of the current buyer. An empty dt still yields a
                        ' buyer total row of zeros.
                        For i = 0 To dt.Length - 1
                            With GrdDetails
                                .MaxRows += 1
                                Dim PoNo As String
                                Dim ModelNo As String
                                Dim Factory As String

                                .Row = .MaxRows
                                ' Each new row is appended at the bottom and becomes the active
                                ' row for the cell writes below.
                                .set_RowHeight(.Row, 25)
                                PoNo = ""
                                ModelNo = ""
                                Factory = ""


                                ' Val turns Ipono into a number before it goes into the filter
                                ' text, so leading zeros or trailing non-digits are dropped from
                                ' the match value; for example "00123" is filtered as Ipono='123'.
                                dt1 = DS.Tables("T2").Select(" Ipono='" & Val(dt(i).Item("Ipono")) & "'")
                                If dt1.Length > 0 Then
                                    Dim K1 As Integer, j As Integer
                                    For K1 = 0 To dt1.Length - 1
                                        ' A value already a whole entry of the list built so far,
                                        ' compared case-insensitively, is not appended again.
                                        If InStr("," & PoNo, "," & Trim(dt1(K1).Item("OrderNo").ToString) & ",", CompareMethod.Text) = 0 Then PoNo = PoNo & Trim(dt1(K1).Item("OrderNo").ToString) & ","
                                        If InStr("," & ModelNo, "," & Trim(dt1(K1).Item("ModelNo").ToString) & ",", CompareMethod.Text) = 0 Then ModelNo = ModelNo & Trim(dt1(K1).Item("ModelNo").ToString) & ","
                                    Next
                                    ' The first pass of the loop always appends, because the
                                    ' search in "," can never find ",X,", so the string has at
                                    ' least one character and removing the trailing comma cannot
                                    ' fail.
                                    PoNo = PoNo.Remove(PoNo.Length - 1, 1)
                                    ModelNo = ModelNo.Remove(ModelNo.Length - 1, 1)
                                End If

                                ' T3 is optional; without it, or with no matching rows, the
                                ' Factory column stays empty.
                                If DS.Tables.Contains("T3") Then
                                    dt2 = DS.Tables("T3").Select(" Ipono='" & Val(dt(i).Item("Ipono")) & "'")
                                    If dt2.Length > 0 Then
                                        Dim K1 As Integer, j As Integer
                                        For K1 = 0 To dt2.Length - 1
                                            ' Same duplicate check as above. With Factory
                                            ' "F1,F2,", searching ",F1,F2," for ",F2," succeeds,
                                            ' so F2 is not added again.
                                            If InStr("," & Factory, "," & Trim(dt2(K1).Item("Factory").ToString) & ",", CompareMethod.Text) = 0 Then Factory = Factory & Trim(dt2(K1).Item("Factory").ToString) & ","
                                        Next
                                        Factory = Factory.Remove(Factory.Length - 1, 1)
                                    End If
                                End If

                                ' The serial shown is the grid row number, so it counts row 1 and
                                ' any subtotal rows above it as well as orders.
                                .Col = 1 : .Text = .MaxRows : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                                .Col = 2 : .Text = dt(i).Item("BUYER") : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 3 : .Text = dt(i).Item("SEASON") : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 4 : .Text = dt(i).Item("ORDERRCDDATE") : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 5 : .Text = dt(i).Item("LCRCDDATE").ToString : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 6 : .Text = Trim(dt(i).Item("Ipono")) & " / " & Trim(dt(i).Item("STYLE")) : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 7 : .Text = Trim(PoNo) : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 8 : .Text = Trim(ModelNo) : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 9 : .Text = Trim(Factory) : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 10 : .Text = dt(i).Item("GARMENTDESCRIPTION") : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 11 : .Text = dt(i).Item("FABRIC") : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 12 : .Text = dt(i).Item("ORDERQTY")
                                ' The raw value goes in the cell, while all three tiers add Val of
                                ' it, so a non-numeric quantity adds 0.
                                x_TotalOrderQty = x_TotalOrderQty + Val(dt(i).Item("ORDERQTY"))
                                Per_TotalOrderQty = Per_TotalOrderQty + Val(dt(i).Item("ORDERQTY"))
                                GroupTotalOrderQty = GroupTotalOrderQty + Val(dt(i).Item("ORDERQTY"))


                                ' The active column is still 12 here, so this static right-aligned
                                ' style applies to the Order Quantity cell.
                                .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                .Col = 13 : .Text = "$" & Format(Val(dt(i).Item("FACTORYPRICE")), "#0.00") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True

                                .Col = 14 : .Text = "$" & Format(Val(dt(i).Item("BUYERPRICE")), "#0.00") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True

                                ' Math.Round on a Double rounds halves to even, so 1234.5 shows as
                                ' $1234, while the totals add the unrounded value.
                                .Col = 15 : .Text = "$" & Format(Math.Round(Val(dt(i).Item("FACTORYVALUE"))), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                                x_TotalFactoryValue = x_TotalFactoryValue + Val(dt(i).Item("FACTORYVALUE"))
                                GroupTotalFactoryValue = GroupTotalFactoryValue + Val(dt(i).Item("FACTORYVALUE"))
                                Per_TotalFactoryValue = Per_TotalFactoryValue + Val(dt(i).Item("FACTORYVALUE"))

                                .Col = 16 : .Text = "$" & Format(Math.Round(Val(dt(i).Item("BUYERVALUE"))), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                                x_TotalBuyerValue = x_TotalBuyerValue + Val(dt(i).Item("BUYERVALUE"))
                                GroupTotalBuyerValue = GroupTotalBuyerValue + Val(dt(i).Item("BUYERVALUE"))
                                Per_TotalBuyerValue = Per_TotalBuyerValue + Val(dt(i).Item("BUYERVALUE"))

                                ' Shown with two decimals and summed in all three tiers, so each
                                ' total row can show the average rather than the sum.
                                .Col = 17 : .Text = Format(Val(dt(i).Item("PROFITPER")), "#0.00") & "%" : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                x_TotalProfitPer = x_TotalProfitPer + Val(dt(i).Item("PROFITPER"))
                                GroupTotalProfitPer = GroupTotalProfitPer + Val(dt(i).Item("PROFITPER"))
                                ' Counted here, once per order row, in step with
                                ' GroupTotalProfitPer.
                                GroupTotalRowCount = GroupTotalRowCount + 1
                                Per_TotalProfitPer = Per_TotalProfitPer + Val(dt(i).Item("PROFITPER"))

                                .Col = 18 : .Text = "$" & Format(Val(dt(i).Item("PROFITPERPC")), "#0.00") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                                ' Shown as a whole number, while the totals keep the full value
                                ' and round only when shown.
                                .Col = 19 : .Text = "$" & Format(Val(dt(i).Item("TOTALPROJECTEDPROFIT")), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                x_TotalPrjProfit = x_TotalPrjProfit + Val(dt(i).Item("TOTALPROJECTEDPROFIT"))
                                GroupTotalPrjProfit = GroupTotalPrjProfit + Val(dt(i).Item("TOTALPROJECTEDPROFIT"))
                                Per_TotalPrjProfit = Per_TotalPrjProfit + Val(dt(i).Item("TOTALPROJECTEDPROFIT"))

                                .Col = 20 : .Text = dt(i).Item("SHIPQTY") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                .Col = 21 : .Text = dt(i).Item("BALQTY") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                ' Balance To Ship is the quantity summed into the *PrjNo totals
                                ' for column 21; Shipped Quantity in column 20 is not totalled.
                                x_TotalPrjNo = x_TotalPrjNo + Val(dt(i).Item("BALQTY"))
                                GroupTotalPrjNo = GroupTotalPrjNo + Val(dt(i).Item("BALQTY"))
                                Per_TotalPrjNo = Per_TotalPrjNo + Val(dt(i).Item("BALQTY"))

                                ' Actual profit is computed here, not read from a column. For
                                ' example, 500 shipped at 1.25 per piece shows $625.00, and that
                                ' same product goes into all three totals.
                                .Col = 22 : .Text = "$" & Format(Val(dt(i).Item("SHIPQTY")) * Val(dt(i).Item("PROFITPERPC")), "#0.00") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                x_ProfitValue = x_ProfitValue + (Val(dt(i).Item("SHIPQTY")) * Val(dt(i).Item("PROFITPERPC")))
                                GroupTotalProfitValue = GroupTotalProfitValue + (Val(dt(i).Item("SHIPQTY")) * Val(dt(i).Item("PROFITPERPC")))
                                Per_TotalProfitValue = Per_TotalProfitValue + (Val(dt(i).Item("SHIPQTY")) * Val(dt(i).Item("PROFITPERPC")))

                                .Col = 23 : .Text = dt(i).Item("SHIPDT") : .CellType = CellTypeConstants.CellTypeStaticText


                                .Col = 24 : .Text = dt(i).Item("EXPSHIPDATE") : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 25 : .Text = dt(i).Item("ACTUALSHIPDATE").ToString : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 26 : .Text = dt(i).Item("SHIPMODE") : .CellType = CellTypeConstants.CellTypeStaticText
                                .Col = 27 : .Text = dt(i).Item("REMARKS").ToString : .CellType = CellTypeConstants.CellTypeStaticText

                                ' Scrolls the grid so the newest row is in view.
                                .TopRow = .Row

                                ' Lets pending window messages run so the grid repaints while a
                                ' long DataSet is loaded.
                                System.Windows.Forms.Application.DoEvents()
                            End With
                        Next

                        With GrdDetails

                            ' Buyer total row, appended after the buyer's last order row, or
                            ' straight after the previous total row when the buyer has no orders.
                            .MaxRows += 1
                            .Row = .MaxRows
                            .set_RowHeight(.Row, 25)

                            ' Merges columns 1 to 10 of this row into one cell, so the label sits
                            ' in column 11, right-aligned against the figures.
                            .AddCellSpan(1, .Row, 10, 1)
                            ' Keeps row 1, the grand total, fixed at the top while the rest of the
                            ' grid scrolls.
                            .RowsFrozen = 1
                            .Col = 11 : .Text = "Buyer Total :" : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True : .FontSize = 10
                            .Col = 12 : .Text = Per_TotalOrderQty : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                            .Col = 15 : .Text = "$" & Format(Math.Round(Per_TotalFactoryValue), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                            .Col = 16 : .Text = "$" & Format(Math.Round(Per_TotalBuyerValue), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                            ' The average is over this buyer's order rows; for example, 10 and 20
                            ' over two rows show 15.00%. IIf runs both branches, so with no rows
                            ' 0/0 gives NaN without an error, and the result is 0 because the sum
                            ' is not above zero. A zero or negative sum also shows 0.
                            .Col = 17 : .Text = IIf(Per_TotalProfitPer > 0, Format(Val(Per_TotalProfitPer) / Val(dt.Length), "#0.00") & "%", 0) : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                            .Col = 19 : .Text = "$" & Format(Math.Round(Val(Per_TotalPrjProfit)), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                            .Col = 21 : .Text = Per_TotalPrjNo : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                            .Col = 22 : .Text = "$" & Format(Per_TotalProfitValue, "#0.00") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True

                            Dim j As Integer
                            ' Colours all 27 cells of the subtotal row, including the merged span.
                            For j = 0 To .MaxCols - 1
                                .Row = .MaxRows
                                .Col = j + 1
                                .BackColor = Color.Orange
                            Next

                            ' Cleared only after the row is written, so the next buyer starts from
                            ' zero while the group and grand totals keep running.
                            Per_TotalOrderQty = 0
                            Per_TotalFactoryValue = 0
                            Per_TotalBuyerValue = 0
                            Per_TotalProfitPer = 0
                            Per_TotalPrjProfit = 0
                            Per_TotalPrjNo = 0
                            Per_TotalProfitValue = 0

                        End With

                    Next

                    With GrdDetails

                        ' Buyer group total row, added after all the group's buyers and their
                        ' total rows, even when the group has no buyers.
                        .MaxRows += 1
                        .Row = .MaxRows
                        .set_RowHeight(.Row, 25)

                        .AddCellSpan(1, .Row, 10, 1)
                        .RowsFrozen = 1
                        ' Widens column 11 so the longer label fits; the width stays for the whole
                        ' grid.
                        .Col = 11 : .Text = "Buyer Group Total :" : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .set_ColWidth(11, 20) : .FontBold = True : .FontSize = 10
                        .Col = 12 : .Text = GroupTotalOrderQty : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                        .Col = 15 : .Text = "$" & Format(Math.Round(GroupTotalFactoryValue), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                        .Col = 16 : .Text = "$" & Format(Math.Round(GroupTotalBuyerValue), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                        ' Averages Profit% over every order row in the group across all its
                        ' buyers. When the row count is 0 the sum is 0 too, so IIf picks 0 and the
                        ' NaN from the division is not used.
                        .Col = 17 : .Text = IIf(GroupTotalProfitPer > 0, Format(Val(GroupTotalProfitPer) / GroupTotalRowCount, "#0.00") & "%", 0) : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                        .Col = 19 : .Text = "$" & Format(Math.Round(Val(GroupTotalPrjProfit)), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                        .Col = 21 : .Text = GroupTotalPrjNo : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                        .Col = 22 : .Text = "$" & Format(GroupTotalProfitValue, "#0.00") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True

                        Dim j As Integer
                        For j = 0 To .MaxCols - 1
                            .Row = .MaxRows
                            .Col = j + 1
                            .BackColor = System.Drawing.Color.Aqua
                        Next

                        ' Reset after the row is written, so each group's totals cover only its
                        ' own buyers.
                        GroupTotalOrderQty = 0
                        GroupTotalFactoryValue = 0
                        GroupTotalBuyerValue = 0
                        GroupTotalProfitPer = 0
                        GroupTotalPrjProfit = 0
                        GroupTotalPrjNo = 0
                        GroupTotalProfitValue = 0
                        GroupTotalRowCount = 0
                    End With

                Next

                ' The grand totals go into row 1, which was kept empty by MaxRows = 1 at the
                ' start. This runs only when every loop completes, so an exception leaves row 1
                ' blank.
                With GrdDetails

                    ' Scrolls back to the top so the frozen total row and the first orders are in
                    ' view when loading ends.
                    .TopRow = 1
                    .Row = 1
                    .AddCellSpan(1, .Row, 10, 1)
                    .RowsFrozen = 1
                    .Row = 1
                    .Col = 11 : .Text = "Total :" : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True : .FontSize = 10
                    .Col = 12 : .Text = x_TotalOrderQty : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                    .Col = 15 : .Text = "$" & Format(Math.Round(x_TotalFactoryValue), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                    .Col = 16 : .Text = "$" & Format(Math.Round(x_TotalBuyerValue), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                    ' This average divides by every row of the first table, not by the number of
                    ' rows written through T6 and T7.
                    .Col = 17 : .Text = IIf(x_TotalProfitPer > 0, Format(Val(x_TotalProfitPer) / Val(DS.Tables(0).Rows.Count), "#0.00") & "%", 0) : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                    .Col = 19 : .Text = "$" & Format(Math.Round(Val(x_TotalPrjProfit)), "#0") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True

                    .Col = 21 : .Text = x_TotalPrjNo : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True
                    .Col = 22 : .Text = "$" & Format(x_ProfitValue, "#0.00") : .CellType = CellTypeConstants.CellTypeStaticText : .TypeHAlign = TypeHAlignConstants.TypeHAlignRight : .FontBold = True


                End With


            Catch ex As Exception
                ' Shows the exception message under the form's caption. Rows already added stay in
                ' the grid.
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        End With

    End Sub
#End Region


End Class
