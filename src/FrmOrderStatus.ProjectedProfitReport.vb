' Fills the form's spread grid with a projected profit report from a DataSet and sends printing to
' an Excel report object chosen by the form's Tag. ProjectedProfitReport keeps the given DataSet
' in the shared DS field and writes 26 headers in row 0. It then fills one grid row per row of
' table 0 from grid row 2 down, and puts column totals in row 1, which it freezes. For each order
' it looks up rows in tables 1 and 2 by Ipono and joins their order numbers, models and factories
' into comma lists without duplicates. ButtonPrint_Click reads DS and the string array in Tag, so
' DS must be filled before printing.
Imports ADODB
Imports BusinessFunction


Partial Public Class FrmOrderStatus
    Inherits System.Windows.Forms.Form

#Region "Proj Profit Region"

    Public Sub ProjectedProfitReport(ByVal NewDS As DataSet)
        ' DS becomes the passed DataSet, and that same object is what ButtonPrint_Click later
        ' hands to the Excel report, so the grid and the export show the same data.
        DS = New DataSet
        DS = NewDS
        Dim TotQty As Double = 0
        Dim TotFactoryValue, TotBuyerValue, TotProfitPerPc, TotProjProfit, TotBalQty As Double
        TotFactoryValue = 0
        TotBuyerValue = 0
        TotProfitPerPc = 0
        TotProjProfit = 0
        TotBalQty = 0
        ' Row 1 is kept for the totals and data start at row 2, so the grid needs one row more
        ' than table 0 has; for example 5 order rows use grid rows 2 to 6 and MaxRows is 6.
        grdDetails.MaxRows = DS.Tables(0).Rows.Count + 1
        grdDetails.MaxCols = 26
        With grdDetails
            ' Row 0 is the header row of the spread, so each column title is written there and
            ' some widths are set alongside it.
            .Row = 0
            .Col = 1
            .Text = "Slno"
            .ColWidth(1) = 4
            .Col = 2
            .Text = "Buyer"
            .Col = 3
            .Text = "Season"
            .ColWidth(3) = 10
            .Col = 4
            .Text = "Order Received Date"
            .ColWidth(4) = 8
            .Col = 5
            .Text = "Lc Received Date"
            .ColWidth(5) = 8
            .Col = 6
            .Text = "Style"
            .ColWidth(6) = 10
            .Col = 7
            .Text = "Pono"
            .Col = 8
            .Text = "Model/Article"
            .ColWidth(8) = 12
            .Col = 9
            .Text = "Factory"
            .ColWidth(9) = 15
            .Col = 10
            .Text = "Description"
            .ColWidth(10) = 15
            .Col = 11
            .Text = "Fabric Description"
            .ColWidth(11) = 15
            .Col = 12
            .Text = "Order Quantity"
            .Col = 13
            .Text = "Factory Price"
            .Col = 14
            .Text = "Buyer Price"
            .Col = 15
            .Text = "Factory Value"
            .ColWidth(15) = 10
            .Col = 16
            .Text = "Buyer Value"
            .ColWidth(16) = 10
            .Col = 17
            .Text = "Profit%"
            .Col = 18
            .Text = "Profit/Pc in US$"
            .Col = 19
            .Text = "Total Profit Projected"
            .ColWidth(19) = 10
            .Col = 20
            .Text = "Shipped Quantity."
            .Col = 21
            .Text = "Balance To Ship"
            .ColWidth(21) = 10
            .Col = 22
            .Text = "Ship Date"
            .Col = 23
            .Text = "Expected Ship Date"
            .Col = 24
            .Text = "Actual Ship Date"
            .Col = 25
            .Text = "Ship Mode"
            .Col = 26
            .Text = "Remarks"
        End With
        Try
            ' Order i of table 0 goes to grid row 2 + i. An empty table 0 writes no data rows, and
            ' the totals row then shows zeros.
            For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
                With grdDetails
                    .Row = 2 + i
                    .RowHeight(.Row) = 20
                    Dim Pono As String = ""
                    Dim ModelNo As String = ""
                    Dim Factory As String = ""
                    ' The filter compares Ipono as quoted text built from Val of the order's
                    ' Ipono, so a value of "00123" becomes the filter Ipono='123'. If nothing
                    ' matches, Pono and ModelNo stay empty.
                    Dim drProdPlan() As DataRow = DS.Tables(1).Select(" Ipono='" & Val(DS.Tables(0).Rows(i).Item("Ipono")) & "'")
                    If drProdPlan.Length > 0 Then
                        For j As Integer = 0 To drProdPlan.Length - 1
                            ' A value is added only if InStr finds it as no whole entry of the list
                            ' built so far, compared without case. The first row is always added,
                            ' because InStr on an empty list returns 0.
                            If InStr("," & Pono, "," & Trim(drProdPlan(j).Item("OrderNo").ToString) & ",", CompareMethod.Text) = 0 Then Pono = Pono & Trim(drProdPlan(j).Item("OrderNo").ToString) & ","
                            ' The model list is built the same way as the order-number list, so
                            ' each distinct model appears once, in first-seen order.
                            If InStr("," & ModelNo, "," & Trim(drProdPlan(j).Item("ModelNo").ToString) & ",", CompareMethod.Text) = 0 Then ModelNo = ModelNo & Trim(drProdPlan(j).Item("ModelNo").ToString) & ","
                        Next
                        ' Each added value ends in a comma, so dropping the last character removes
                        ' only the trailing comma, as "A1,B2," becomes "A1,B2". This runs only
                        ' when rows matched, so the lists are never empty here.
                        Pono = Pono.Remove(Pono.Length - 1, 1)
                        ModelNo = ModelNo.Remove(ModelNo.Length - 1, 1)
                    End If
                    ' Table 2 is optional. With only two tables the Factory cell is left blank.
                    If DS.Tables.Count >= 3 Then
                        Dim drProd() As DataRow = DS.Tables(2).Select(" Ipono='" & Val(DS.Tables(0).Rows(i).Item("Ipono")) & "'")
                        If drProd.Length > 0 Then
                            For j As Integer = 0 To drProd.Length - 1
                                ' Factories are gathered like the order numbers above, without
                                ' duplicates and compared without case, and joined with commas.
                                If InStr("," & Factory, "," & Trim(drProd(j).Item("Factory").ToString) & ",", CompareMethod.Text) = 0 Then Factory = Factory & Trim(drProd(j).Item("Factory").ToString) & ","
                            Next
                            ' The same trailing-comma trim as for Pono; it is safe because at
                            ' least one factory was added when drProd is not empty.
                            Factory = Factory.Remove(Factory.Length - 1, 1)
                        End If
                    End If
                    .Col = 1
                    ' The serial number is one-based, so grid row 2 shows 1.
                    .Text = i + 1
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                    .Col = 2
                    .Text = DS.Tables(0).Rows(i).Item("BUYER")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 3
                    .Text = DS.Tables(0).Rows(i).Item("SEASON")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 4
                    .Text = DS.Tables(0).Rows(i).Item("ORDERRCDDATE")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 5
                    .Text = DS.Tables(0).Rows(i).Item("LCRCDDATE")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 6
                    .Text = DS.Tables(0).Rows(i).Item("STYLE")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 7
                    .Text = Trim(Pono)
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 8
                    .Text = Trim(ModelNo)
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 9
                    .Text = Trim(Factory)
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 10
                    .Text = DS.Tables(0).Rows(i).Item("GARMENTDESCRIPTION")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 11
                    .Text = DS.Tables(0).Rows(i).Item("FABRIC")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 12
                    .Text = DS.Tables(0).Rows(i).Item("ORDERQTY")
                    ' Val reads only the leading number of the quantity, so text such as "12 pcs"
                    ' adds 12 to the total.
                    TotQty = TotQty + Val(DS.Tables(0).Rows(i).Item("ORDERQTY"))
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .Col = 13
                    ' Prices are shown as dollar text with two decimals, so 3.5 appears as
                    ' "$3.50". The cell is static text, so it holds no numeric value.
                    .Text = "$" & Format(Val(DS.Tables(0).Rows(i).Item("FACTORYPRICE")), "#0.00")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .Col = 14
                    .Text = "$" & Format(Val(DS.Tables(0).Rows(i).Item("BUYERPRICE")), "#0.00")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .Col = 15
                    .Text = "$" & Format(Val(DS.Tables(0).Rows(i).Item("FACTORYVALUE")), "#0.00")
                    ' The factory value total feeds both its own total cell and the profit
                    ' percentage in the totals row.
                    TotFactoryValue = TotFactoryValue + Val(DS.Tables(0).Rows(i).Item("FACTORYVALUE"))
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .Col = 16
                    .Text = "$" & Format(Val(DS.Tables(0).Rows(i).Item("BUYERVALUE")), "#0.00")
                    ' The buyer value total is the divisor for the overall profit percentage
                    ' computed after the loop.
                    TotBuyerValue = TotBuyerValue + Val(DS.Tables(0).Rows(i).Item("BUYERVALUE"))
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True
                    .Col = 17
                    .Text = Format(Val(DS.Tables(0).Rows(i).Item("PROFITPER")), "#0.00") & "%"
                    TotProfitPerPc = TotProfitPerPc + Val(DS.Tables(0).Rows(i).Item("PROFITPER"))
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .Col = 18
                    .Text = "$" & Format(Val(DS.Tables(0).Rows(i).Item("PROFITPERPC")), "#0.00")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .Col = 19
                    .Text = "$" & Format(Val(DS.Tables(0).Rows(i).Item("TOTALPROJECTEDPROFIT")), "#0.00")
                    ' The projected profit total is a plain sum of each row's value, shown in
                    ' column 19 of the totals row.
                    TotProjProfit = TotProjProfit + Val(DS.Tables(0).Rows(i).Item("TOTALPROJECTEDPROFIT"))
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .Col = 20
                    .Text = DS.Tables(0).Rows(i).Item("SHIPQTY")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .Col = 21
                    .Text = DS.Tables(0).Rows(i).Item("BALQTY")
                    ' The balance total adds the BALQTY values with Val, so blank or non-numeric
                    ' balances count as zero.
                    TotBalQty = TotBalQty + Val(DS.Tables(0).Rows(i).Item("BALQTY"))
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    .Col = 22
                    .Text = DS.Tables(0).Rows(i).Item("SHIPDT")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 23
                    .Text = DS.Tables(0).Rows(i).Item("EXPSHIPDATE")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 24
                    .Text = DS.Tables(0).Rows(i).Item("ACTUALSHIPDATE")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 25
                    .Text = DS.Tables(0).Rows(i).Item("SHIPMODE")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .Col = 26
                    .Text = DS.Tables(0).Rows(i).Item("REMARKS")
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    ' Scrolling to the row just written, together with DoEvents, repaints the grid
                    ' and keeps the form responsive while a long report loads.
                    .TopRow = .Row
                    Application.DoEvents()
                End With
            Next
            With grdDetails
                ' After the loop the view is scrolled back to the top so that the totals row and
                ' the first orders are visible.
                .TopRow = 1
                .Row = 1
                ' Row 1 spans ten columns starting at column 1, which leaves column 11 free for
                ' the "Total :" label just left of the quantity total.
                .AddCellSpan(1, .Row, 10, 1)
                ' Freezing one row keeps the totals row in place while the order rows scroll under
                ' it.
                .RowsFrozen = 1
                .Row = 1
                .Col = 11
                .Text = "Total :"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .FontSize = 10
                .Col = 12
                .Text = TotQty
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .Col = 15
                .Text = "$" & Format(TotFactoryValue, "#0.00")
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .Col = 16
                .Text = "$" & Format(TotBuyerValue, "#0.00")
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .Col = 17
                ' The overall percentage comes from the value totals, not from the row
                ' percentages; buyer 1000 and factory 800 give (1000 − 800) / 1000 × 100 =
                ' "20.00%". When the buyer total is zero the cell is left empty, which avoids
                ' dividing by zero.
                If TotBuyerValue <> 0 Then
                    .Text = Format(((TotBuyerValue - TotFactoryValue) / TotBuyerValue) * 100, "#0.00") + "%"
                End If
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .Col = 19
                .Text = "$" & Format(TotProjProfit, "#0.00")
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .Col = 21
                .Text = TotBalQty
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
            End With
        Catch ex As Exception
            ' Any error while filling shows a warning and ends the fill, so rows written before
            ' the error stay in the grid.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region
 
#Region "Print Section"

    Enum SortOrder
        ASC
        DESC
    End Enum

    ''' <summary>
    ''' Tag must hold a String array before a click, because it is cast right away; element 0 names
    ''' the report and later elements go to the report method by position.
    ''' </summary>
    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Dim obj As New Excel_Reports
        Dim ReportTag() As String
        ReportTag = CType(Tag, String())
        Try
            ' A report name that matches none of the three branches does nothing.
            If ReportTag(0) = "SampleStatusReport" Then
                obj.SampleStatusReport_New(DS, ReportTag(1), ReportTag(2), ReportTag(3), ReportTag(4), ReportTag(5), ReportTag(6), ReportTag(7), ReportTag(8))
            ElseIf ReportTag(0) = "CostingStatusReport" Then
                ' The costing report needs at least twelve Tag entries, and element 10 is passed
                ' before element 9.
                obj.CostingStatusReport_New(DS, ReportTag(1), ReportTag(2), ReportTag(3), ReportTag(4), ReportTag(5), ReportTag(6), ReportTag(7), ReportTag(8), ReportTag(10), ReportTag(9), ReportTag(11))
            ElseIf ReportTag(0) = "ProjectedProfitReport" Then
                ' The projected profit export uses Tag elements 1 to 6 together with DS as last
                ' filled by ProjectedProfitReport.
                obj.ProjectedProfitReport_New(DS, ReportTag(1), ReportTag(2), ReportTag(3), ReportTag(4), ReportTag(5), ReportTag(6))
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


#End Region

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub grdDetails_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ClickEvent) Handles grdDetails.ClickEvent

    End Sub

    Private Sub grdDetails_MouseMoveEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_MouseMoveEvent) Handles grdDetails.MouseMoveEvent

    End Sub

    Private Sub grdDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdDetails.DblClick
        ' Only a double-click in the serial-number column opens the costing print.
        If grdDetails.ActiveCol = 1 Then
            Dim obj As New frmReq
            ' The current row and column are set first because CellTag reads the current cell; Val
            ' of an empty tag gives 0, so CInt gets 0 in that case.
            grdDetails.Row = grdDetails.ActiveRow
            grdDetails.Col = 1
            obj.PreCostingPrint(CInt(Val(grdDetails.CellTag)), 0)
        End If
    End Sub
    Private Sub FrmOrderStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
