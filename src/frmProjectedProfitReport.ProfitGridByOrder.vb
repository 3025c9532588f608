' Fills a spreadsheet-style grid with a projected-profit report built from a DataSet, and records
' a print history entry for the form. ProjectedProfitReport treats table 0 as one report row per
' Ipono. It matches tables 1 and 2 on that Ipono to gather distinct order, model and factory
' lists, and writes 27 columns from grid row 2 while running totals build up. Row 1 is then filled
' as a frozen totals row, and row 0 holds the headers. HistorySave reads the form Tag and the
' track-changes text that LabelTrackChanges_Click keeps in that label's Tag, copies them into
' shared Common fields, and then calls Common.SaveHistory.
Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    Private Sub lblBuyerGroup_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles lblBuyerGroup.Click
        Help("BuyerGroup", "")
    End Sub

    Private Sub txtBGroup_KeyDown(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyDown
        ' F2 or Enter in the text box calls Help with the same arguments as clicking the buyer
        ' group label; other keys pass through untouched.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Help("BuyerGroup", "")
        End If
    End Sub

    Private Sub txtBGroup_KeyUp(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyUp
        ' Clearing the box by keystrokes also blanks its Tag, so no value kept in the Tag outlives
        ' the visible text; typing new text does not set the Tag here.
        If Len(txtBGroup.Text) = 0 Then txtBGroup.Tag = ""
    End Sub

    ''' <summary>
    ''' This has no Handles clause, so this declaration does not wire it to any event; Label3_Click
    ''' below is the same.
    ''' </summary>
    Private Sub lblOrderby_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs)
    End Sub
    Private Sub GrpCustomize_Enter(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles GrpCustomize.Enter
    End Sub

    Private Sub PnlFieldSelector_Paint(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlFieldSelector.Paint
    End Sub

    Private Sub FldColumn_Load(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles FldColumn.Load
    End Sub

    Private Sub Panel5_Paint(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel5.Paint
    End Sub

    Private Sub cboShipMode_SelectedIndexChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles cboShipMode.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Fills the shared Common history fields and saves one Print entry. The form Tag picks the
    ''' form id: BOR gives 50 and PPR gives 51. For any other Tag, neither the id nor the comments
    ''' are assigned here, so Common keeps whatever values it held before.
    ''' </summary>
    Private Sub HistorySave()
        Select Case Me.Tag
            Case "BOR"
                Common.History_Form_Id = 50
                ' Comments are only built when an Ipono was typed; the style text is appended as
                ' is, even if blank, e.g. Ipono 123 and style X1 give "Ipono : 123 Style :X1".
                If Trim(txtIPONO.Text) <> "" Then
                    Common.History_Transaction_Comments = "Ipono : " & Trim(txtIPONO.Text) & " Style :" & Trim(txtStyle.Text)
                Else
                    Common.History_Transaction_Comments = ""
                End If
            Case "PPR"
                Common.History_Form_Id = 51
                If Trim(txtIPONO.Text) <> "" Then
                    Common.History_Transaction_Comments = "Ipono : " & Trim(txtIPONO.Text) & " Style :" & Trim(txtStyle.Text)
                Else
                    ' Unlike the BOR branch, an empty Ipono leaves a single space here rather than
                    ' an empty string.
                    Common.History_Transaction_Comments = " "
                End If
        End Select
        Common.History_Transaction_Type = "Print"
        ' The track-changes text is trimmed and cut to its first 200 characters; if the label's
        ' Tag was never set, CStr of Nothing gives an empty string.
        Common.History_TrackChanges = Strings.Left(Trim(CStr(LabelTrackChanges.Tag)), 200)
        Common.SaveHistory()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)
    End Sub
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' Stores the user's text in the label Tag for HistorySave to read; cancelling the InputBox
        ' returns an empty string, which replaces any earlier text.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", "")
    End Sub
#Region " Form Reports "
    Public Sub ProjectedProfitReport(ByVal NewDS As DataSet)
        DS = New DataSet
        ' DS is the form-level field, so after this call it refers to the caller's DataSet itself,
        ' and other code on the form sees the same tables.
        DS = NewDS
        ' These running totals feed the totals row; ShipQty ends up holding the summed actual
        ' profit of column 22, not a quantity.
        Dim TotalFactoryvalue As Double = 0
        Dim TotalBuyerValue As Double = 0
        Dim TotalQty As Double = 0
        Dim Totalprofit As Double = 0
        Dim ShipQty As Double = 0
        Dim BalQty As Double = 0
        Dim TotalProjecedValue As Double = 0

        Dim dr(), RAils() As DataRow
        Dim Str1, Str2, Str3 As String
        GrdDetails.MaxRows = DS.Tables(0).Rows.Count + 1
        ' 27 matches the highest column index written below; the header captions go in row 0.
        GrdDetails.MaxCols = 27

        With GrdDetails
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
            .Text = "Ipono / Style"
            .ColWidth(6) = 15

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
            .Text = "Total Profit Actual"
            .ColWidth(22) = 10

            .Col = 23
            .Text = "Buyer ShipDate"

            .Col = 24
            .Text = "Factory ShipDate"

            .Col = 25
            .Text = "Actual Ship Date"

            .Col = 26
            .Text = "Ship Mode"

            .Col = 27
            .Text = "Remarks"

            Try
                Dim I As Integer
                ' Each pass writes one table-0 row and reads the columns BUYER through REMARKS by
                ' name, so a missing column throws and ends the fill.
                For I = 0 To DS.Tables(0).Rows.Count - 1
                    .Row = 2 + I
                    .RowHeight(.Row) = 20

                    ' The three lists are reset for each row, so one Ipono's orders, models and
                    ' factories never carry into the next.
                    Str1 = "" : Str2 = "" : Str3 = ""

                    ''Taking OrderNo and ModelNo into a list
                    dr = DS.Tables(1).Select(" Ipono='" & Val(DS.Tables(0).Rows(I).Item("Ipono")) & "'")
                    ' The Ipono key goes through Val before it is quoted into the filter, so e.g.
                    ' an Ipono of "123A" is matched as '123'.
                    If dr.Length > 0 Then
                        Dim K As Integer

                        ' For OrderNo values A1, B2, a1 the list grows to "A1," and then "A1,B2,",
                        ' and a1 is skipped because ",A1,B2," already holds ",A1," under text
                        ' comparison.
                        For K = 0 To dr.Length - 1
                            ' A value is added only if it is not already a whole entry of the
                            ' list built so far, compared case-insensitively.
                            If InStr("," & Str1, "," & Trim(dr(K)("OrderNo").ToString) & ",", CompareMethod.Text) = 0 Then
                                Str1 = Str1 & Trim(dr(K)("OrderNo").ToString) & ","
                            End If
                            If InStr("," & Str2, "," & Trim(dr(K)("ModelNo").ToString) & ",", CompareMethod.Text) = 0 Then
                                Str2 = Str2 & Trim(dr(K)("ModelNo").ToString) & ","
                            End If
                        Next
                        ' Drops the trailing comma, so "A1,B2," becomes "A1,B2"; with no matching
                        ' rows the strings stay empty.
                        If Str1.Length > 0 Then Str1 = Str1.Remove(Str1.Length - 1, 1)
                        If Str2.Length > 0 Then Str2 = Str2.Remove(Str2.Length - 1, 1)
                    End If
                    ' Table 2 is optional; with fewer than three tables the Factory column is left
                    ' blank. Factory names are deduplicated the same way as orders and models.
                    If DS.Tables.Count >= 3 Then
                        RAils = DS.Tables(2).Select(" Ipono='" & Val(DS.Tables(0).Rows(I).Item("Ipono")) & "'")
                        If RAils.Length > 0 Then
                            Dim J As Integer
                            For J = 0 To RAils.Length - 1
                                If InStr("," & Str3, "," & Trim(RAils(J)("Factory").ToString()) & ",", CompareMethod.Text) = 0 Then
                                    Str3 = Str3 & Trim(RAils(J)("Factory").ToString()) & ","
                                End If
                            Next
                            If Str3.Length > 0 Then Str3 = Str3.Remove(Str3.Length - 1, 1)

                        End If
                    End If

                    .Col = 1
                    ' Serial numbers count from 1 no matter which grid row they land on.
                    .Text = I + 1
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                    .Col = 2
                    ' CStr on a DBNull value throws, so a null in any CStr column ends the fill
                    ' through the Catch below; LCRCDDATE, ACTUALSHIPDATE and REMARKS use ToString
                    ' and show an empty cell instead.
                    .Text = CStr(DS.Tables(0).Rows(I).Item("BUYER"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 3
                    .Text = CStr(DS.Tables(0).Rows(I).Item("SEASON"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 4
                    .Text = CStr(DS.Tables(0).Rows(I).Item("ORDERRCDDATE"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 5
                    .Text = DS.Tables(0).Rows(I).Item("LCRCDDATE").ToString
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 6
                    .Text = Trim(CStr(DS.Tables(0).Rows(I).Item("Ipono"))) & " / " & Trim(CStr(DS.Tables(0).Rows(I).Item("STYLE")))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 7
                    .Text = Trim(Str1)
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 8
                    .Text = Trim(Str2)
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 9
                    .Text = Trim(Str3)
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 10
                    .Text = CStr(DS.Tables(0).Rows(I).Item("GARMENTDESCRIPTION"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText


                    .Col = 11
                    .Text = CStr(DS.Tables(0).Rows(I).Item("FABRIC"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 12
                    .Text = CStr(DS.Tables(0).Rows(I).Item("ORDERQTY"))
                    ' Val turns the field into a Double for the total, while the cell shows the
                    ' raw value as text.
                    TotalQty = TotalQty + Val(DS.Tables(0).Rows(I).Item("ORDERQTY"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = 13
                    .Text = "$" & Format(Val(DS.Tables(0).Rows(I).Item("FACTORYPRICE")), "#0.00")
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True

                    .Col = 14
                    .Text = "$" & Format(Val(DS.Tables(0).Rows(I).Item("BUYERPRICE")), "#0.00")
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True

                    .Col = 15
                    ' Each cell is rounded for display, but the total adds the unrounded value, so
                    ' two rows of 10.4 show $10 each while the totals row shows $21. Math.Round
                    ' sends halves to the even number, so 2.5 shows as $2.
                    .Text = "$" & Format(Math.Round(Val(DS.Tables(0).Rows(I).Item("FACTORYVALUE"))), "#0")
                    TotalFactoryvalue = TotalFactoryvalue + Val(DS.Tables(0).Rows(I).Item("FACTORYVALUE"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True

                    .Col = 16
                    .Text = "$" & Format(Math.Round(Val(DS.Tables(0).Rows(I).Item("BUYERVALUE"))), "#0")
                    TotalBuyerValue = TotalBuyerValue + Val(DS.Tables(0).Rows(I).Item("BUYERVALUE"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    .FontBold = True

                    .Col = 17
                    .Text = Format(Val(DS.Tables(0).Rows(I).Item("PROFITPER")), "#0.00") & "%"
                    ' The percentages are summed only to form a simple average in the totals row.
                    Totalprofit = Totalprofit + Val(DS.Tables(0).Rows(I).Item("PROFITPER"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = 18
                    .Text = "$" & Format(Val(DS.Tables(0).Rows(I).Item("PROFITPERPC")), "#0.00")
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = 19
                    ' No Math.Round here; the "#0" pattern in Format rounds for display, and the
                    ' total keeps the full value.
                    .Text = "$" & Format(Val(DS.Tables(0).Rows(I).Item("TOTALPROJECTEDPROFIT")), "#0")
                    TotalProjecedValue = TotalProjecedValue + Val(DS.Tables(0).Rows(I).Item("TOTALPROJECTEDPROFIT"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = 20
                    .Text = CStr(DS.Tables(0).Rows(I).Item("SHIPQTY"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = 21
                    .Text = CStr(DS.Tables(0).Rows(I).Item("BALQTY"))
                    BalQty = BalQty + Val(DS.Tables(0).Rows(I).Item("BALQTY"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = 22
                    ' Actual profit is shipped quantity times profit per piece, e.g. 100 shipped
                    ' at 1.25 gives $125.00.
                    .Text = "$" & Format(Val(DS.Tables(0).Rows(I).Item("SHIPQTY")) * Val(DS.Tables(0).Rows(I).Item("PROFITPERPC")), "#0.00")
                    ShipQty = ShipQty + Val(DS.Tables(0).Rows(I).Item("SHIPQTY")) * Val(DS.Tables(0).Rows(I).Item("PROFITPERPC"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = 23
                    .Text = CStr(DS.Tables(0).Rows(I).Item("SHIPDT"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 24
                    .Text = CStr(DS.Tables(0).Rows(I).Item("EXPSHIPDATE"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 25
                    .Text = DS.Tables(0).Rows(I).Item("ACTUALSHIPDATE").ToString
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 26
                    .Text = CStr(DS.Tables(0).Rows(I).Item("SHIPMODE"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    .Col = 27
                    .Text = DS.Tables(0).Rows(I).Item("REMARKS").ToString
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    ' Scrolling to the row just written and calling DoEvents lets the grid repaint
                    ' during a long fill; other form events can run before the loop finishes.
                    .TopRow = .Row
                    Application.DoEvents()
                Next I

                ' The totals row is filled only after every data row has been written; an
                ' exception in the loop leaves it blank.
                .TopRow = 1
                .Row = 1
                ' Columns 1 to 10 of row 1 are merged into one cell, and freezing one row keeps
                ' the totals in view while scrolling; the "Total :" label sits in column 11, next
                ' to the quantity total.
                .AddCellSpan(1, .Row, 10, 1)
                .RowsFrozen = 1

                .Row = 1
                .Col = 11
                .Text = "Total :"
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .FontSize = 10

                .Col = 12
                .Text = TotalQty
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True

                .Col = 15
                .Text = "$" & Format(Math.Round(TotalFactoryvalue), "#0")
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True

                .Col = 16
                .Text = "$" & Format(Math.Round(TotalBuyerValue), "#0")
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True

                .Col = 17
                ' Shows the unweighted mean of the row percentages, e.g. rows of 10% and 20% give
                ' 15.00%; if the summed percentages are zero or negative, the cell shows 0.
                .Text = IIf(Totalprofit > 0, Format(Val(Totalprofit) / Val(DS.Tables(0).Rows.Count), "#0.00") & "%", 0)
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True

                .Col = 19
                .Text = "$" & Format(Math.Round(Val(TotalProjecedValue)), "#0")
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True

                .Col = 21
                ' Shipped quantity in column 20 gets no total; only the balance to ship does.
                .Text = BalQty
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True

                .Col = 22
                .Text = "$" & Format(ShipQty, "#0.00")
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True

            Catch ex As Exception

                ' Any failure while filling rows or totals is shown in a message box titled with
                ' the form caption; rows already written stay in the grid.
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        End With
    End Sub
#End Region
End Class
