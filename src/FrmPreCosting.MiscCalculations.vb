' Fills the GrdMisc cost grid of the pre-costing form for four group columns (4 to 7): each
' group's total is built from its net cost, a trim amount and a process cost, then a grossed-up
' commission, a divided-by-12 figure and a signed adjustment are added. Values come from the
' form's text boxes and the group-wise calculation functions and are written into grid rows 1 to
' 12. Later steps read their inputs back out of cells written earlier (row 5, row 6, the row 9
' cell tags), so the order of the row writes matters. When Me.Tag is "FCostingApproval" or
' "factory", the factory variants of the calculation functions are used and the Paidpadma amount
' is folded into the commission base and the row 6 totals. DisplayGroupName is called once every
' row is written.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Web.HttpUtility
Imports FPSpread.CellTypeConstants
Imports FPSpread.TypeHAlignConstants

Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

#Region "Miscellaneus,Trim Cost,Process Cost Calculations"
    ''' <summary>
    ''' Recomputes every figure it writes on each call. It reads txtNet1 to txtNet4, txtNetTrims,
    ''' txtNetProc, txtCurrency and Paidpadma, plus the grid cells at row 9 column 2 and row 11
    ''' columns 2 and 3. Any exception is caught at the end and shown in a message box, and rows
    ''' written before the failure stay as they are.
    ''' </summary>
    Private Sub MISCalculations()
        Dim GroupNetTotCosting1proc, GroupNetTotCosting2proc, GroupNetTotCosting3proc, GroupNetTotCosting4proc As Double
        Dim GroupNetTotCosting1, GroupNetTotCosting2, GroupNetTotCosting3, GroupNetTotCosting4 As Double
        Dim GroupNetTotCosting1trim As Double

        ' VB.Val parses the leading numeric part of the text and returns 0 for a blank or
        ' non-numeric box, so a blank group net counts as zero and gives that group 0.000 in the
        ' trim and process rows below.
        GroupNetTotCosting1 = VB.Val(txtNet1.Text)
        GroupNetTotCosting2 = VB.Val(txtNet2.Text)
        GroupNetTotCosting3 = VB.Val(txtNet3.Text)
        GroupNetTotCosting4 = VB.Val(txtNet4.Text)

        ' A single trim figure, from txtNetTrims, is shown and added for every group with a
        ' nonzero net. The value read into GroupNetTotCosting1proc is replaced by a group-wise
        ' call result before any cell shows it.
        GroupNetTotCosting1trim = VB.Val(txtNetTrims.Text)
        GroupNetTotCosting1proc = VB.Val(txtNetProc.Text)

        Try
            ' Spread grid access works through a cursor: setting .Row and .Col selects a cell, and
            ' the .Text, .CellType, .TypeHAlign and font settings that follow apply to that cell.
            ' Every property block must therefore come after the .Col it belongs to.
            With GrdMisc
                ' Row 1 repeats the raw group net costs. Column 3 holds the currency label, which
                ' is "$" when txtCurrency is blank or only spaces.
                .Row = 1
                .Col = 3
                If Trim(txtCurrency.Text) <> "" Then
                    .Text = Trim(txtCurrency.Text)
                Else
                    .Text = "$"
                End If
                .CellType = CellTypeStaticText
                .FontBold = True
                .TypeHAlign = TypeHAlignCenter
                .ForeColor = System.Drawing.Color.DarkRed
                .Col = 4
                ' "#0.000" always prints at least one integer digit and exactly three decimals,
                ' e.g. 12.5 becomes "12.500".
                .Text = VB.Format(GroupNetTotCosting1, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight
                .Col = 5
                .Text = VB.Format(GroupNetTotCosting2, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight
                .Col = 6
                .Text = VB.Format(GroupNetTotCosting3, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight
                .Col = 7
                .Text = VB.Format(GroupNetTotCosting4, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                ' Row 2 holds the trim cost for each group column. Each group's running total
                ' grows by whatever this row shows.
                .Row = 2
                .Col = 3

                If Trim(txtCurrency.Text) <> "" Then
                    .Text = Trim(txtCurrency.Text)
                Else
                    .Text = "$"
                End If
                .CellType = CellTypeStaticText
                .FontBold = True
                .TypeHAlign = TypeHAlignCenter
                .ForeColor = System.Drawing.Color.DarkRed
                .Col = 4


                ' A group with a zero net shows 0.000 here and adds nothing, so an unused group
                ' column stays at zero through rows 2 and 3.
                If GroupNetTotCosting1 <> 0 Then
                    ' Me.Tag picks the factory variant of the group-wise trim calculation. The
                    ' same two-value test recurs throughout the method.
                    If (Me.Tag = "FCostingApproval" Or Me.Tag = "factory") Then
                        GroupNetTotCosting1proc = VB.Val(CalcTrimTotalCostGroupwiseFactory("Group1"))
                    Else
                        GroupNetTotCosting1proc = VB.Val(CalcTrimTotalCostGroupwise("Group1"))
                    End If

                    ' The cell shows the txtNetTrims value, and the running total becomes net plus
                    ' trim, e.g. 20 + 2 = 22.
                    .Text = VB.Format(GroupNetTotCosting1trim, "#0.000")
                    GroupNetTotCosting1 = (GroupNetTotCosting1 + GroupNetTotCosting1trim)

                Else
                    .Text = VB.Format(0, "#0.000")
                    GroupNetTotCosting1 = GroupNetTotCosting1 + 0
                End If

                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight
                .Col = 5

                ' Column 5 follows the same rule as column 4, keyed on the "Group2" name. Columns
                ' 6 and 7 use "Group3" and "Group4" in the same way.
                If GroupNetTotCosting2 <> 0 Then
                    If (Me.Tag = "FCostingApproval" Or Me.Tag = "factory") Then
                        GroupNetTotCosting1proc = VB.Val(CalcTrimTotalCostGroupwiseFactory("Group2"))
                    Else
                        GroupNetTotCosting1proc = VB.Val(CalcTrimTotalCostGroupwise("Group2"))
                    End If

                    .Text = VB.Format(GroupNetTotCosting1trim, "#0.000")
                    GroupNetTotCosting2 = GroupNetTotCosting2 + VB.Val(GroupNetTotCosting1trim)
                Else
                    .Text = VB.Format(0, "#0.000")
                    GroupNetTotCosting2 = GroupNetTotCosting2 + 0
                End If

                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight
                .Col = 6

                If GroupNetTotCosting3 <> 0 Then
                    If (Me.Tag = "FCostingApproval" Or Me.Tag = "factory") Then
                        GroupNetTotCosting1proc = VB.Val(CalcTrimTotalCostGroupwiseFactory("Group3"))
                    Else
                        GroupNetTotCosting1proc = VB.Val(CalcTrimTotalCostGroupwise("Group3"))
                    End If

                    .Text = VB.Format(GroupNetTotCosting1trim, "#0.000")
                    GroupNetTotCosting3 = GroupNetTotCosting3 + VB.Val(GroupNetTotCosting1trim)

                Else
                    .Text = VB.Format(0, "#0.000")
                    GroupNetTotCosting3 = GroupNetTotCosting3 + 0
                End If

                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight
                .Col = 7

                If GroupNetTotCosting4 <> 0 Then
                    If (Me.Tag = "FCostingApproval" Or Me.Tag = "factory") Then
                        GroupNetTotCosting1proc = VB.Val(CalcTrimTotalCostGroupwiseFactory("Group4"))
                    Else
                        GroupNetTotCosting1proc = VB.Val(CalcTrimTotalCostGroupwise("Group4"))
                    End If

                    .Text = VB.Format(GroupNetTotCosting1trim, "#0.000")
                    GroupNetTotCosting4 = GroupNetTotCosting4 + VB.Val(GroupNetTotCosting1trim)
                Else
                    .Text = VB.Format(0, "#0.000")
                    GroupNetTotCosting4 = GroupNetTotCosting4 + 0
                End If

                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                ' Row 3 holds each group's process cost. It comes from CalcProcTotalCostGroupwise,
                ' or its factory variant, called with the group name; the returned value is parsed
                ' with VB.Val.
                .Row = 3
                .Col = 3

                If Trim(txtCurrency.Text) <> "" Then
                    .Text = Trim(txtCurrency.Text)
                Else
                    .Text = "$"
                End If

                .CellType = CellTypeStaticText
                .FontBold = True
                .TypeHAlign = TypeHAlignCenter
                .ForeColor = System.Drawing.Color.DarkRed
                .Col = 4


                ' This test sees net plus trim. A group whose net was zero received no trim, so it
                ' still reads 0 and is skipped here too.
                If GroupNetTotCosting1 <> 0 Then
                    If (Me.Tag = "FCostingApproval" Or Me.Tag = "factory") Then
                        GroupNetTotCosting1proc = VB.Val(CalcProcTotalCostGroupwiseFactory("Group1"))
                    Else
                        GroupNetTotCosting1proc = VB.Val(CalcProcTotalCostGroupwise("Group1"))
                    End If

                    .Text = VB.Format(GroupNetTotCosting1proc, "#0.000")
                    ' The process cost is added to the running total, e.g. 22 + 2 = 24, which
                    ' becomes the group total shown in rows 5 and 6.
                    GroupNetTotCosting1 = GroupNetTotCosting1 + VB.Val(GroupNetTotCosting1proc)
                Else
                    .Text = VB.Format(0, "#0.000")
                    GroupNetTotCosting1 = GroupNetTotCosting1 + 0
                End If

                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 5

                If GroupNetTotCosting2 <> 0 Then
                    If (Me.Tag = "FCostingApproval" Or Me.Tag = "factory") Then
                        GroupNetTotCosting2proc = VB.Val(CalcProcTotalCostGroupwiseFactory("Group2"))
                    Else
                        GroupNetTotCosting2proc = VB.Val(CalcProcTotalCostGroupwise("Group2"))
                    End If

                    .Text = VB.Format(GroupNetTotCosting2proc, "#0.000")
                    GroupNetTotCosting2 = GroupNetTotCosting2 + VB.Val(GroupNetTotCosting2proc)
                Else
                    .Text = VB.Format(0, "#0.000")
                    GroupNetTotCosting2 = GroupNetTotCosting2 + 0
                End If

                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 6

                If GroupNetTotCosting3 <> 0 Then
                    If (Me.Tag = "FCostingApproval" Or Me.Tag = "factory") Then
                        GroupNetTotCosting3proc = VB.Val(CalcProcTotalCostGroupwiseFactory("Group3"))
                    Else
                        GroupNetTotCosting3proc = VB.Val(CalcProcTotalCostGroupwise("Group3"))
                    End If

                    .Text = VB.Format(GroupNetTotCosting3proc, "#0.000")
                    GroupNetTotCosting3 = GroupNetTotCosting3 + VB.Val(GroupNetTotCosting3proc)
                Else
                    .Text = VB.Format(0, "#0.000")
                    GroupNetTotCosting3 = GroupNetTotCosting3 + 0
                End If

                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 7

                If GroupNetTotCosting4 <> 0 Then
                    If (Me.Tag = "FCostingApproval" Or Me.Tag = "factory") Then
                        GroupNetTotCosting4proc = VB.Val(CalcProcTotalCostGroupwiseFactory("Group4"))
                    Else
                        GroupNetTotCosting4proc = VB.Val(CalcProcTotalCostGroupwise("Group4"))
                    End If

                    .Text = VB.Format(GroupNetTotCosting4proc, "#0.000")
                    GroupNetTotCosting4 = GroupNetTotCosting4 + VB.Val(GroupNetTotCosting4proc)
                Else
                    .Text = VB.Format(0, "#0.000")
                    GroupNetTotCosting4 = GroupNetTotCosting4 + 0
                End If

                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                ' Rows 5 and 6 both receive the full group total (net + trim + process). Row 5 is
                ' read back as the commission base, and row 6 as the base of the row 10 total.
                .Row = 5
                .Col = 4
                .Text = VB.Format(GroupNetTotCosting1, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 5
                .Text = VB.Format(GroupNetTotCosting2, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 6
                .Text = VB.Format(GroupNetTotCosting3, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 7
                .Text = VB.Format(GroupNetTotCosting4, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Row = 6
                .Col = 4
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight
                .Text = VB.Format(GroupNetTotCosting1, "#0.000")

                .Col = 5
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight
                .Text = VB.Format(GroupNetTotCosting2, "#0.000")

                .Col = 6
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight
                .Text = VB.Format(GroupNetTotCosting3, "#0.000")

                .Col = 7
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight
                .Text = VB.Format(GroupNetTotCosting4, "#0.000")

                ' Row 7 is the group total divided by 12. Column 4 is formatted with two decimals
                ' and columns 5 to 7 with three, so a total of 24 shows as "2.00" in column 4 and
                ' "2.000" elsewhere.
                .Row = 7
                .Col = 4
                .Text = VB.Format(GroupNetTotCosting1 / 12, "#0.00")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 5
                .Text = VB.Format(GroupNetTotCosting2 / 12, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 6
                .Text = VB.Format(GroupNetTotCosting3 / 12, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 7
                .Text = VB.Format(GroupNetTotCosting4 / 12, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

            End With

            'Calculate Outerwear Commision
            Dim OuterwearCommisionGPD_1, OuterwearCommisionGPD_2, OuterwearCommisionGPD_3, OuterwearCommisionGPD_4 As Double
            Dim OuterwearCommisionPer1, OuterwearCommisionPer2, OuterwearCommisionPer3, OuterwearCommisionPer4 As Double

            'OuterwearCommision% Calculation

            OuterwearCommisionGPD_1 = 0
            OuterwearCommisionGPD_2 = 0
            OuterwearCommisionGPD_3 = 0
            OuterwearCommisionGPD_4 = 0

            OuterwearCommisionPer1 = 0
            OuterwearCommisionPer2 = 0
            OuterwearCommisionPer3 = 0
            OuterwearCommisionPer4 = 0

            Dim OW1 As Double
            Dim OW2 As Double
            Dim OW3 As Double
            Dim OW4 As Double
            Dim OW As Double

            OW1 = 0
            OW2 = 0
            OW3 = 0
            OW4 = 0
            OW = 0

            With GrdMisc
                .Row = 5
                .Col = 4
                ' OW1 to OW4 are read back from the row 5 text rather than from the local totals,
                ' so they carry the three-decimal rounding of the display.
                OW1 = Val(.Text)
                .Col = 5
                OW2 = Val(.Text)
                .Col = 6
                OW3 = Val(.Text)
                .Col = 7
                OW4 = Val(.Text)

                ' Row 8 is written only for groups whose base is positive; cells of zero or
                ' negative groups keep their previous contents. The Double from Paidpadma / 12
                ' goes into .Text unformatted, while OuterwearCommisionGPD_n keeps the full
                ' Paidpadma for use below.
                .Row = 8
                .Col = 4
                If OW1 > 0 Then
                    .Text = Paidpadma / 12
                    .ForeColor = System.Drawing.Color.DarkViolet
                    .FontBold = True
                    OuterwearCommisionGPD_1 = Paidpadma

                End If
                .Col = 5
                If OW2 > 0 Then
                    .Text = Paidpadma / 12
                    .ForeColor = System.Drawing.Color.DarkViolet
                    .FontBold = True
                    OuterwearCommisionGPD_2 = Paidpadma
                End If

                .Col = 6
                If OW3 > 0 Then
                    .Text = Paidpadma / 12
                    .ForeColor = System.Drawing.Color.DarkViolet
                    .FontBold = True
                    OuterwearCommisionGPD_3 = Paidpadma
                End If

                .Col = 7
                If OW4 > 0 Then
                    .Text = Paidpadma / 12
                    .ForeColor = System.Drawing.Color.DarkViolet
                    .FontBold = True
                    OuterwearCommisionGPD_4 = Paidpadma
                End If

                ' In factory mode the commission base becomes the row 5 total plus the full
                ' Paidpadma. In other modes Paidpadma only appears in row 8 and does not change
                ' any total.
                If Me.Tag = "FCostingApproval" Or Me.Tag = "factory" Then
                    .Row = 5
                    .Col = 4
                    OW1 = Val(.Text) + OuterwearCommisionGPD_1
                    .Col = 5
                    OW2 = Val(.Text) + OuterwearCommisionGPD_2
                    .Col = 6
                    OW3 = Val(.Text) + OuterwearCommisionGPD_3
                    .Col = 7
                    OW4 = Val(.Text) + OuterwearCommisionGPD_4
                End If

                ' The commission percentage OW is read from row 9 column 2, the same row that
                ' receives the commission amounts in columns 4 to 7.
                .Row = 9
                .Col = 2
                OW = Val(.Text)

                .Col = 4
                ' The rate is grossed up as OW / (100 - OW) * 100, rounded to three decimals by
                ' Format and converted back to Double on assignment. For OW = 10 the rate is
                ' 11.111; a base of 24 gives 24 * 11.111 / 100 = 2.66664, shown as 2.667, and
                ' 2.667 is about 10% of 24 + 2.667. An OW of 0 gives a rate of 0.
                OuterwearCommisionPer1 = VB.Format(Val(100 / (100 - OW) * OW), "#0.000")
                .Text = VB.Format(OW1 * OuterwearCommisionPer1 / 100, "#0.000")
                ' The same formatted amount goes into CellTag, and the row 10 total reads it from
                ' the tag rather than from the displayed text, which the OW = 0 branch below
                ' rewrites.
                .CellTag = VB.Format(OW1 * OuterwearCommisionPer1 / 100, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 5
                OuterwearCommisionPer2 = VB.Format(Val(100 / (100 - OW) * OW), "#0.000")
                .Text = VB.Format(OW2 * OuterwearCommisionPer2 / 100, "#0.000")
                .CellTag = VB.Format(OW2 * OuterwearCommisionPer2 / 100, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 6
                OuterwearCommisionPer3 = VB.Format(Val(100 / (100 - OW) * OW), "#0.000")
                .Text = VB.Format(OW3 * OuterwearCommisionPer3 / 100, "#0.000")
                .CellTag = VB.Format(OW3 * OuterwearCommisionPer3 / 100, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                .Col = 7
                OuterwearCommisionPer4 = VB.Format(Val(100 / (100 - OW) * OW), "#0.000")
                .Text = VB.Format(OW4 * OuterwearCommisionPer4 / 100, "#0.000")
                .CellTag = VB.Format(OW4 * OuterwearCommisionPer4 / 100, "#0.000")
                .CellType = CellTypeStaticText
                .TypeHAlign = TypeHAlignRight

                ' With OW = 0 the rate above is already 0. This block only rewrites the displayed
                ' row 9 text; the cell tags keep the zero amounts set above.
                If OW = 0 Then
                    .Col = 4
                    .Text = VB.Format(0, "#0.000")
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight
                    .Col = 5
                    .Text = VB.Format(0, "#0.000")
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight
                    .Col = 6
                    .Text = VB.Format(0, "#0.000")
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight
                    .Col = 7
                    .Text = VB.Format(0, "#0.000")
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight
                End If

                Dim Gpd1, Gpd2, Gpd3, Gpd4 As Double
                Gpd1 = 0
                Gpd2 = 0
                Gpd3 = 0
                Gpd4 = 0

                Dim Gppd1, Gppd2, Gppd3, Gppd4 As Double
                Gppd1 = 0
                Gppd2 = 0
                Gppd3 = 0
                Gppd4 = 0

                ' Gppd1 to Gppd4 take the commission amounts from the row 9 cell tags set above,
                ' one per group column.
                .Row = 9
                .Col = 4
                Gppd1 = Val(.CellTag)
                .Col = 5
                Gppd2 = Val(.CellTag)
                .Col = 6
                Gppd3 = Val(.CellTag)
                .Col = 7
                Gppd4 = Val(.CellTag)

                ' The row 6 totals are read only when at least one commission base is nonzero.
                ' Otherwise Gpd1 to Gpd4 stay 0, and row 10 shows only the commission amounts,
                ' which are then 0 as well.
                If OW1 <> 0 Or OW2 <> 0 Or OW3 <> 0 Or OW4 <> 0 Then
                    .Row = 6
                    .Col = 4
                    Gpd1 = Val(.Text)
                    .Col = 5
                    Gpd2 = Val(.Text)
                    .Col = 6
                    Gpd3 = Val(.Text)
                    .Col = 7
                    Gpd4 = Val(.Text)
                End If

                ' In factory mode row 6 is read again with Paidpadma added for each group that had
                ' a positive base. This replaces the values just read, matching how the commission
                ' base was built.
                If OW1 <> 0 Or OW2 <> 0 Or OW3 <> 0 Or OW4 <> 0 Then
                    If (Me.Tag = "FCostingApproval" Or Me.Tag = "factory") Then
                        .Row = 6
                        .Col = 4
                        Gpd1 = Val(.Text) + OuterwearCommisionGPD_1
                        .Col = 5
                        Gpd2 = Val(.Text) + OuterwearCommisionGPD_2
                        .Col = 6
                        Gpd3 = Val(.Text) + OuterwearCommisionGPD_3
                        .Col = 7
                        Gpd4 = Val(.Text) + OuterwearCommisionGPD_4
                    End If
                End If

                ' Row 10 is the group total plus its commission, e.g. 24 + 2.667 = 26.667.
                .Row = 10
                .Col = 4
                .Text = VB.Format(Val(Gpd1 + Gppd1), "#0.000")
                .TypeHAlign = TypeHAlignRight
                .Col = 5
                .Text = VB.Format(Val(Gpd2 + Gppd2), "#0.000")
                .TypeHAlign = TypeHAlignRight
                .Col = 6
                .Text = VB.Format(Val(Gpd3 + Gppd3), "#0.000")
                .TypeHAlign = TypeHAlignRight
                .Col = 7
                .Text = VB.Format(Val(Gpd4 + Gppd4), "#0.000")
                .TypeHAlign = TypeHAlignRight

                ' Only a positive Gpd is replaced by (total + commission) / 12, rounded to three
                ' decimals, e.g. 30 becomes 2.500. A zero Gpd stays 0, so the row 11 adjustment
                ' below skips that group.
                If Val(Gpd1) > 0 Then
                    Gpd1 = VB.Format(Val((Gpd1 + Gppd1) / 12), "#0.000")
                End If
                If Val(Gpd2) > 0 Then
                    Gpd2 = VB.Format(Val((Gpd2 + Gppd2) / 12), "#0.000")
                End If
                If Val(Gpd3) > 0 Then
                    Gpd3 = VB.Format(Val((Gpd3 + Gppd3) / 12), "#0.000")
                End If
                If Val(Gpd4) > 0 Then
                    Gpd4 = VB.Format(Val((Gpd4 + Gppd4) / 12), "#0.000")
                End If


                Dim Gnd4 As Double
                Gnd4 = 0

                ' Row 11 column 2 holds the sign and column 3 the amount Gnd4. "+" adds the
                ' amount, "-" subtracts it, and any other text writes zeros into the row 11 cells
                ' without changing Gpd.
                .Row = 11
                .Col = 2
                If Trim(.Text) = "+" Then

                    .Col = 3
                    Gnd4 = Val(.Text)

                    .Col = 4
                    If Gpd1 <> 0 Then
                        ' Only groups with a nonzero Gpd are adjusted, e.g. 2.5 + 0.3 gives 2.800.
                        ' Gpd is re-read from the formatted cell, so row 12 matches what row 11
                        ' shows.
                        .Text = VB.Format(Gpd1 + Gnd4, "#0.000")
                        Gpd1 = Val(.Text)
                    Else
                        .Text = VB.Format(0, "#0.000")
                    End If
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight

                    .Col = 5
                    If Gpd2 <> 0 Then
                        .Text = VB.Format(Gpd2 + Gnd4, "#0.000")
                        Gpd2 = Val(.Text)
                    Else
                        .Text = VB.Format(0, "#0.000")
                    End If
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight

                    .Col = 6
                    If Gpd3 <> 0 Then
                        .Text = VB.Format(Gpd3 + Gnd4, "#0.000")
                        Gpd3 = Val(.Text)
                    Else
                        .Text = VB.Format(0, "#0.000")
                    End If
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight

                    .Col = 7
                    If Gpd4 <> 0 Then
                        .Text = VB.Format(Gpd4 + Gnd4, "#0.000")
                        Gpd4 = Val(.Text)
                    Else
                        .Text = VB.Format(0, "#0.000")
                    End If
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight

                ElseIf Trim(.Text) = "-" Then
                    .Col = 3
                    Gnd4 = Val(.Text)

                    .Col = 4
                    If Gpd1 <> 0 Then
                        .Text = VB.Format(Gpd1 - Gnd4, "#0.000")
                        Gpd1 = Val(.Text)
                    Else
                        .Text = VB.Format(0, "#0.000")
                    End If
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight

                    .Col = 5
                    If Gpd2 <> 0 Then
                        .Text = VB.Format(Gpd2 - Gnd4, "#0.000")
                        Gpd2 = Val(.Text)
                    Else
                        .Text = VB.Format(0, "#0.000")
                    End If
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight

                    .Col = 6
                    If Gpd3 <> 0 Then
                        .Text = VB.Format(Gpd3 - Gnd4, "#0.000")
                        Gpd3 = Val(.Text)
                    Else
                        .Text = VB.Format(0, "#0.000")
                    End If
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight

                    .Col = 7
                    If Gpd4 <> 0 Then
                        .Text = VB.Format(Gpd4 - Gnd4, "#0.000")
                        Gpd4 = Val(.Text)
                    Else
                        .Text = VB.Format(0, "#0.000")
                    End If
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight

                Else

                    ' With no recognised sign, row 11 shows zeros but Gpd keeps its divided value,
                    ' so row 12 shows that value unadjusted.
                    .Col = 4
                    .Text = VB.Format(0, "#0.000")
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight
                    .Col = 5
                    .Text = VB.Format(0, "#0.000")
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight
                    .Col = 6
                    .Text = VB.Format(0, "#0.000")
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight
                    .Col = 7
                    .Text = VB.Format(0, "#0.000")
                    .CellType = CellTypeStaticText
                    .TypeHAlign = TypeHAlignRight

                End If

                ' Row 12 is the final per-group figure: the divided total after any row 11
                ' adjustment, or 0 for a group that was skipped.
                .Row = 12
                .Col = 4
                .Text = VB.Format(Gpd1, "#0.000")
                .TypeHAlign = TypeHAlignRight
                .Col = 5
                .Text = VB.Format(Gpd2, "#0.000")
                .TypeHAlign = TypeHAlignRight
                .Col = 6
                .Text = VB.Format(Gpd3, "#0.000")
                .TypeHAlign = TypeHAlignRight
                .Col = 7
                .Text = VB.Format(Gpd4, "#0.000")
                .TypeHAlign = TypeHAlignRight

                ' DisplayGroupName runs only after every row has been written, and only if no
                ' exception occurred before this point.
                DisplayGroupName()

            End With

        Catch ex As Exception
            ' The exception is reported and not rethrown. Control returns to the caller with the
            ' grid partly updated and DisplayGroupName not called.
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try

    End Sub
#End Region

End Class
