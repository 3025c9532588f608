' Carries cost lines between the costing grids and the other-charges grid, and works out a total
' factory price from them. LoadFabric fills GrdFabric from a fabric DataTable and ticks every row.
' AssignTODsGridOtherCharges and CalTotalFactoryPrice read ticked rows from GrdFabric, GrdTrims
' and GrdProcess into a DataSet of three named tables. LoadOtherCharges and LoadTotalFactoryPrice
' take such a DataSet, rebuild grdOtherCharges from it, and accumulate form-level totals
' (Paidpadma, totalFactoryPrice and the three percentage bases). The spread grids read and write
' through a shared Row/Col cursor, so each access sets both first.
#Region "Imports"
Imports System.Data.SqlClient
Imports TNBUB
Imports AxFPSpreadADO
Imports System.Data.OleDb
Imports Utilities
Imports Outlook = Microsoft.Office.Interop.Outlook
#End Region
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

#Region "Form level Declarations"
    'FABRIC GRID

#End Region

#Region "Other Charges"
    ''' <summary>
    ''' Rebuilds grdOtherCharges from a DataSet's trim and process tables and sums their rates into
    ''' Paidpadma. The trim and process tables must have Other, Suppiler and Rate columns, as
    ''' AssignTODsGridOtherCharges builds them. A CalTotalFactoryPrice DataSet has no Suppiler
    ''' column, so reading it throws and lands in the Catch.
    ''' </summary>
    Private Sub LoadOtherCharges(ByVal ds As DataSet)
        Dim i, k As Integer
        Try
            ' Paidpadma is a running total, so it is zeroed here; otherwise a second load would
            ' add onto the first.
            Paidpadma = 0
            ' Setting MaxRows to 0 empties the grid; each table below then grows it by its own row
            ' count.
            Me.grdOtherCharges.MaxRows = 0
            Dim dtFab, dtTrim, dtProc As DataTable
            k = 0

            If ds.Tables.Contains("tblPreCostFabricDtl") Then
                If ds.Tables("tblPreCostFabricDtl").Rows.Count > 0 Then
                    dtFab = ds.Tables("tblPreCostFabricDtl")
                    Me.grdOtherCharges.MaxRows = dtFab.Rows.Count
                    For i = 0 To dtFab.Rows.Count - 1
                        With Me.grdOtherCharges
                        End With
                    Next
                End If
            End If

            If ds.Tables.Contains("tblPreCostTrimDtl") Then
                If ds.Tables("tblPreCostTrimDtl").Rows.Count > 0 Then
                    If ds.Tables("tblPreCostTrimDtl").Rows.Count > 0 Then
                        dtTrim = ds.Tables("tblPreCostTrimDtl")
                        Me.grdOtherCharges.MaxRows = Me.grdOtherCharges.MaxRows + dtTrim.Rows.Count
                        For i = 0 To dtTrim.Rows.Count - 1
                            With Me.grdOtherCharges
                                ' k counts rows written so far, so the process rows follow the
                                ' trim rows directly; with two trims, the first process row goes
                                ' to grid row 3.
                                .Row = k + 1
                                .Col = 1
                                .Text = dtTrim.Rows(i)("Other")
                                .Col = 2
                                .Text = dtTrim.Rows(i)("Suppiler")
                                .Col = 3
                                ' Val turns the stored rate to a number and Format keeps three
                                ' decimals, so a rate of 2.5 shows as "2.500".
                                .Text = Format(Val(dtTrim.Rows(i)("Rate")), "#0.000")
                                ' The unformatted Val of the rate is added, so Paidpadma does not
                                ' inherit the display rounding.
                                Paidpadma += Val(dtTrim.Rows(i)("Rate"))
                                k += 1
                            End With
                        Next
                    End If
                End If
            End If

            If ds.Tables.Contains("tblPreCostProcessDtl") Then
                If ds.Tables("tblPreCostProcessDtl").Rows.Count > 0 Then
                    If ds.Tables("tblPreCostProcessDtl").Rows.Count > 0 Then
                        dtProc = ds.Tables("tblPreCostProcessDtl")
                        ' Grows the grid by the process count on top of its current MaxRows,
                        ' keeping the trim rows already written.
                        Me.grdOtherCharges.MaxRows = Me.grdOtherCharges.MaxRows + dtProc.Rows.Count
                        For i = 0 To dtProc.Rows.Count - 1
                            With Me.grdOtherCharges
                                .Row = k + 1
                                .Col = 1
                                .Text = dtProc.Rows(i)("Other")
                                .Col = 2
                                .Text = dtProc.Rows(i)("Suppiler")
                                .Col = 3
                                .Text = Format(Val(dtProc.Rows(i)("Rate")), "#0.000")
                                Paidpadma += Val(dtProc.Rows(i)("Rate"))
                                k += 1
                            End With
                        Next
                    End If
                End If
            End If

        Catch ex As Exception
            ' Rows written before a failure stay in the grid, and Paidpadma keeps whatever it had
            ' summed so far.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Collects ticked rows whose source flag is also 1 from the fabric, trim and process grids
    ''' into a DataSet named PreCostHdr. The flag sits in a different column in each grid:
    ''' COLFROMPADMA_FAB for fabric, 14 for trims and 9 for process. The table names must match
    ''' those LoadOtherCharges and LoadTotalFactoryPrice look for.
    ''' </summary>
    Private Function AssignTODsGridOtherCharges() As DataSet
        Try
            Dim strSendingStatus(2) As String
            Dim strSendingFlag As String = "Y"
            Dim strNow As String = DtToYMD(Today)
            Dim dr As DataRow
            Dim strINTODate As String = "0"
            Dim i As Short
            Dim Fab, Trims, Proc As Integer
            Fab = 0
            Trims = 0
            Proc = 0
            Dim ds As New DataSet("PreCostHdr")
            Dim dt As New DataTable("tblPreCostFabricDtl")
            With dt
                .Columns.Add("Rate", System.Type.GetType("System.Double"))
                .Columns.Add("Other", System.Type.GetType("System.String"))
            End With
            ' Spread rows are 1-based, so the loop runs from 1 to MaxRows, which includes any
            ' blank padding rows LoadFabric added. Those rows have no tick and are skipped.
            For i = 1 To GrdFabric.MaxRows
                GrdFabric.Row = i
                GrdFabric.Col = 1
                If Val(GrdFabric.Text) = 1 Then
                    GrdFabric.Row = i
                    GrdFabric.Col = COLFROMPADMA_FAB
                    ' A row is collected only when it is ticked in column 1 and its column 17 flag
                    ' is 1. That flag comes from FromTorsatra in LoadFabric.
                    If Val(GrdFabric.Text) = 1 Then
                        dr = dt.NewRow
                        With GrdFabric
                            Fab = Fab + 1
                            .Row = i
                            .Col = 2
                            dr("Other") = Trim(.Text)
                            .Col = 10
                            ' The Format string is stored in a Double column, so it is converted
                            ' back to a number rounded to three places; 12.3456 becomes 12.346.
                            dr("Rate") = Format(Val(.Text), "#0.000")
                            dt.Rows.Add(dr)
                        End With
                    End If
                End If
            Next
            ds.Tables.Add(dt)

            ' Trim rows also carry the supplier from column 11, and their rate comes from column
            ' 8.
            dt = New DataTable("tblPreCostTrimDtl")
            With dt
                .Columns.Add("Rate", System.Type.GetType("System.Double"))
                .Columns.Add("Other", System.Type.GetType("System.String"))
                .Columns.Add("Suppiler", System.Type.GetType("System.String"))
            End With
            For i = 1 To GrdTrims.MaxRows
                GrdTrims.Row = i
                GrdTrims.Col = 1
                If Val(GrdTrims.Text) = 1 Then
                    GrdTrims.Row = i
                    ' Column 14 is the trim grid's source flag; only rows with both the tick and
                    ' this flag set to 1 are collected.
                    GrdTrims.Col = 14
                    If Val(GrdTrims.Text) = 1 Then
                        dr = dt.NewRow
                        With Me.GrdTrims
                            Trims = Trims + 1
                            .Row = i
                            .Col = 2
                            dr("Other") = Trim(.Text)
                            .Col = 11
                            dr("Suppiler") = Trim(.Text)
                            .Col = 8
                            dr("Rate") = Format(Val(.Text), "#0.000")
                            dt.Rows.Add(dr)
                        End With
                    End If
                End If
            Next
            ds.Tables.Add(dt)
            ' For process rows, the supplier comes from column 6 and the rate from column 4.
            dt = New DataTable("tblPreCostProcessDtl")
            With dt
                .Columns.Add("Rate", System.Type.GetType("System.Double"))
                .Columns.Add("Other", System.Type.GetType("System.String"))
                .Columns.Add("Suppiler", System.Type.GetType("System.String"))
            End With
            For i = 1 To GrdProcess.MaxRows
                GrdProcess.Row = i
                GrdProcess.Col = 1
                If Val(GrdProcess.Text) = 1 Then
                    GrdProcess.Row = i
                    ' Column 9 is the process grid's source flag, checked the same way as the trim
                    ' flag.
                    GrdProcess.Col = 9
                    If Val(GrdProcess.Text) = 1 Then
                        dr = dt.NewRow
                        With Me.GrdProcess
                            Proc = Proc + 1
                            .Row = i
                            .Col = 2
                            dr("Other") = Trim(.Text)
                            .Col = 6
                            dr("Suppiler") = Trim(.Text)
                            .Col = 4
                            dr("Rate") = Format(Val(.Text), "#0.000")
                            dt.Rows.Add(dr)
                        End With
                    End If
                End If
            Next
            ds.Tables.Add(dt)
            Return ds
        Catch ex As Exception
            ' After the message, control falls out of the function, so callers receive Nothing and
            ' must allow for it.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Function

#End Region

#Region "Total Factory Price"
    ''' <summary>
    ''' Builds the same three tables as AssignTODsGridOtherCharges, but from every ticked row, with
    ''' no source flag check. It reads the same name and rate columns. Its trim and process tables
    ''' have no Suppiler column, so only LoadTotalFactoryPrice can consume its result.
    ''' </summary>
    Private Function CalTotalFactoryPrice() As DataSet
        Try
            Dim strSendingStatus(2) As String
            Dim strSendingFlag As String = "Y"
            Dim strNow As String = DtToYMD(Today)
            Dim dr As DataRow
            Dim strINTODate As String = "0"
            Dim i As Short
            Dim Fab, Trims, Proc As Integer
            Fab = 0
            Trims = 0
            Proc = 0
            Dim ds As New DataSet("PreCostHdr")
            Dim dt As New DataTable("tblPreCostFabricDtl")
            With dt
                .Columns.Add("Rate", System.Type.GetType("System.Double"))
                .Columns.Add("Other", System.Type.GetType("System.String"))
            End With
            For i = 1 To GrdFabric.MaxRows
                GrdFabric.Row = i
                GrdFabric.Col = 1
                ' Only the column 1 tick decides inclusion here, so rows whose source flag is 0
                ' still count toward the factory price.
                If Val(GrdFabric.Text) = 1 Then
                    GrdFabric.Row = i
                    dr = dt.NewRow
                    With GrdFabric
                        Fab = Fab + 1
                        .Row = i
                        .Col = 2
                        dr("Other") = Trim(.Text)
                        .Col = 10
                        dr("Rate") = Format(Val(.Text), "#0.000")
                        dt.Rows.Add(dr)
                    End With
                End If
            Next
            ds.Tables.Add(dt)

            ' Only Rate and Other are kept for trims, which is all LoadTotalFactoryPrice reads.
            dt = New DataTable("tblPreCostTrimDtl")
            With dt
                .Columns.Add("Rate", System.Type.GetType("System.Double"))
                .Columns.Add("Other", System.Type.GetType("System.String"))
            End With
            For i = 1 To GrdTrims.MaxRows
                GrdTrims.Row = i
                GrdTrims.Col = 1
                If Val(GrdTrims.Text) = 1 Then
                    GrdTrims.Row = i
                    dr = dt.NewRow
                    With GrdTrims
                        Trims = Trims + 1
                        .Row = i
                        .Col = 2
                        dr("Other") = Trim(.Text)
                        .Col = 8
                        dr("Rate") = Format(Val(.Text), "#0.000")
                        dt.Rows.Add(dr)
                    End With
                End If
            Next
            ds.Tables.Add(dt)
            dt = New DataTable("tblPreCostProcessDtl")
            With dt
                .Columns.Add("Rate", System.Type.GetType("System.Double"))
                .Columns.Add("Other", System.Type.GetType("System.String"))
            End With
            For i = 1 To GrdProcess.MaxRows
                GrdProcess.Row = i
                GrdProcess.Col = 1
                If Val(GrdProcess.Text) = 1 Then
                    GrdProcess.Row = i
                    dr = dt.NewRow
                    With Me.GrdProcess
                        Proc = Proc + 1
                        .Row = i
                        .Col = 2
                        dr("Other") = Trim(.Text)
                        .Col = 4
                        dr("Rate") = Format(Val(.Text), "#0.000")
                        dt.Rows.Add(dr)
                    End With
                End If
            Next
            ds.Tables.Add(dt)
            Return ds
        Catch ex As Exception
            ' On failure, the function returns Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Function
    ''' <summary>
    ''' Computes totalFactoryPrice in three stages, in a fixed order. The fabric stage assigns the
    ''' price, and the trim and process stages add onto it, each with its own optional percentage
    ''' uplift. Trim and process lines are also listed in grdOtherCharges.
    ''' </summary>
    Private Sub LoadTotalFactoryPrice(ByVal ds As DataSet)
        Dim i, k As Integer
        Dim dblG1, dblG2, dblG3, dblG4 As Double
        Try
            ' All four accumulators are form-level fields, so they are cleared before any stage
            ' adds to them.
            totalFactoryPrice = 0
            dblTrimPercetage = 0
            dblProcessPercetage = 0
            dblFabricPercetage = 0
            Me.grdOtherCharges.MaxRows = 0
            Dim dtFab, dtTrim, dtProc As DataTable
            k = 0
            If ds.Tables.Contains("tblPreCostFabricDtl") Then
                If ds.Tables("tblPreCostFabricDtl").Rows.Count > 0 Then
                    Dim DblConsumption, lDblPrice As Double
                    dtFab = ds.Tables("tblPreCostFabricDtl")
                    Me.grdOtherCharges.MaxRows = dtFab.Rows.Count
                    ' The fabric table only gates this stage. The group sums are read straight
                    ' from GrdFabric, so the grid must hold the same ticked rows.
                    With Me.GrdFabric
                        For i = 1 To .MaxRows
                            .Row = i
                            .Col = 1
                            If Val(.Text) = 1 Then
                                .Col = 5
                                DblConsumption = Val(.Text)
                                .Col = 7
                                lDblPrice = Val(.Text)
                                .Col = 10
                                .Row = i
                                ' Column 12 holds the group name. A ticked row whose text is not
                                ' exactly Group1 to Group4 after trimming adds nothing.
                                .Col = 12
                                If Trim(.Text) = "Group1" Then
                                    .Col = 10
                                    dblG1 = dblG1 + Val(.Text)
                                ElseIf Trim(.Text) = "Group2" Then
                                    .Col = 10
                                    dblG2 = dblG2 + Val(.Text)
                                ElseIf Trim(.Text) = "Group3" Then
                                    .Col = 10
                                    dblG3 = dblG3 + Val(.Text)
                                ElseIf Trim(.Text) = "Group4" Then
                                    .Col = 10
                                    dblG4 = dblG4 + Val(.Text)
                                End If
                            End If
                        Next
                    End With

                    ' A checked group radio button decides which group sum is used, even if that
                    ' sum is 0.
                    If RbtnG1.Checked = True Then
                        totalFactoryPrice = dblG1
                    ElseIf RbtnG2.Checked = True Then
                        totalFactoryPrice = dblG2
                    ElseIf RbtnG3.Checked = True Then
                        totalFactoryPrice = dblG3
                    ElseIf RbtnG4.Checked = True Then
                        totalFactoryPrice = dblG4
                    ElseIf dblG1 > 0 Then
                        totalFactoryPrice = dblG1
                    ElseIf dblG2 > 0 Then
                        totalFactoryPrice = dblG2
                    ElseIf dblG3 > 0 Then
                        totalFactoryPrice = dblG3
                    ElseIf dblG4 > 0 Then
                        totalFactoryPrice = dblG4
                    End If

                    dblFabricPercetage = totalFactoryPrice
                    ' The fabric base is raised by txtNetPer percent. A base of 5.5 with 10 gives
                    ' 5.5 + 0.55 = 6.05.
                    totalFactoryPrice = totalFactoryPrice + ((dblFabricPercetage * Val(Me.txtNetPer.Text)) / 100)
                    totalFactoryPrice = Format(totalFactoryPrice, "#0.000")
                End If
            End If

            If ds.Tables.Contains("tblPreCostTrimDtl") Then
                If ds.Tables("tblPreCostTrimDtl").Rows.Count > 0 Then
                    If ds.Tables("tblPreCostTrimDtl").Rows.Count > 0 Then
                        dtTrim = ds.Tables("tblPreCostTrimDtl")
                        Me.grdOtherCharges.MaxRows = Me.grdOtherCharges.MaxRows + dtTrim.Rows.Count
                        ' Each trim rate is written to column 3 and added to the price.
                        ' dblTrimPercetage collects the rate as displayed in that cell.
                        For i = 0 To dtTrim.Rows.Count - 1
                            With Me.grdOtherCharges
                                .Row = k + 1
                                .Col = 1
                                .Text = dtTrim.Rows(i)("Other")
                                .Col = 3
                                .Text = Format(Val(dtTrim.Rows(i)("Rate")), "#0.000")
                                dblTrimPercetage += .Text
                                totalFactoryPrice = Format(totalFactoryPrice + Val(dtTrim.Rows(i)("Rate")), "#0.000")
                                k += 1
                            End With
                        Next
                        ' The trim uplift applies to the trim sum only. Trims of 2.000 and 1.500
                        ' with 10 percent add 0.35 on top of the 3.5.
                        If Val(txtNetPerTrims.Text) > 0 Then
                            totalFactoryPrice = totalFactoryPrice + ((dblTrimPercetage * Val(txtNetPerTrims.Text)) / 100)
                        End If
                        totalFactoryPrice = Format(totalFactoryPrice, "#0.000")
                    End If
                End If
            End If

            If ds.Tables.Contains("tblPreCostProcessDtl") Then
                If ds.Tables("tblPreCostProcessDtl").Rows.Count > 0 Then
                    If ds.Tables("tblPreCostProcessDtl").Rows.Count > 0 Then
                        dtProc = ds.Tables("tblPreCostProcessDtl")
                        Me.grdOtherCharges.MaxRows = Me.grdOtherCharges.MaxRows + dtProc.Rows.Count
                        ' Process lines are handled like trims and start after them in the grid,
                        ' because k is not reset.
                        For i = 0 To dtProc.Rows.Count - 1
                            With Me.grdOtherCharges
                                .Row = k + 1
                                .Col = 1
                                .Text = dtProc.Rows(i)("Other")
                                .Col = 3
                                .Text = Format(Val(dtProc.Rows(i)("Rate")), "#0.000")
                                dblProcessPercetage += .Text
                                totalFactoryPrice = Format(totalFactoryPrice + Val(dtProc.Rows(i)("Rate")), "#0.000")
                                k += 1
                            End With
                        Next
                        ' The process uplift uses txtNetPerProc against the process sum alone, and
                        ' is skipped when that box is empty or not positive.
                        If Val(txtNetPerProc.Text) > 0 Then
                            totalFactoryPrice = totalFactoryPrice + ((dblProcessPercetage * Val(txtNetPerProc.Text)) / 100)
                        End If
                        totalFactoryPrice = Format(totalFactoryPrice, "#0.000")
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
#End Region

#Region "Load Fabric"
    ''' <summary>
    ''' Fills GrdFabric from a fabric DataTable, one grid row per data row, and ticks every row in
    ''' column 1. Ids ride along as CellTag values, so later code can read them without extra
    ''' columns.
    ''' </summary>
    Private Sub LoadFabric(ByVal FabDt As DataTable)
        Dim Count As Integer
        Try
            ' The grid always shows at least 10 rows; with 3 fabrics, rows 4 to 10 are left
            ' without data.
            If FabDt.Rows.Count > 10 Then
                GrdFabric.MaxRows = FabDt.Rows.Count
            Else
                GrdFabric.MaxRows = 10
            End If
            For Count = 0 To FabDt.Rows.Count - 1
                With GrdFabric
                    .Row = Count + 1
                    .Col = 1
                    .Text = 1
                    .Col = 2
                    .Text = FabDt.Rows(Count)("Fabric")
                    ' Each CellTag is set right after its column is selected, so the id attaches
                    ' to that cell: fabric on column 2, consumption unit on 6, rate unit on 8,
                    ' supplier on 14 and style on 16.
                    .CellTag = Val(FabDt.Rows(Count)("FabId"))
                    .Col = 3
                    .Text = Trim(FabDt.Rows(Count)("Content"))
                    .Col = 4
                    .Text = Val(FabDt.Rows(Count)("GSM"))
                    .Col = 5
                    .Text = Val(FabDt.Rows(Count)("Cons"))
                    .Col = 6
                    .Text = Trim(FabDt.Rows(Count)("ConsUom"))
                    .CellTag = Val(FabDt.Rows(Count)("Cons_UOMId"))
                    .Col = 7
                    .Text = Val(FabDt.Rows(Count)("Rate"))
                    .Col = 8
                    .Text = Trim(FabDt.Rows(Count)("RateUOM"))
                    .CellTag = Val(FabDt.Rows(Count)("Rate_UOMId"))
                    .Col = 9
                    .Text = Trim(FabDt.Rows(Count)("Currc"))
                    .Col = 10
                    .Text = Val(FabDt.Rows(Count)("Cost_Dzn"))
                    .Col = 11
                    ' The main fabric flag is stored as a checkbox value: 1 when the field is Y
                    ' after trimming, otherwise 0.
                    If Trim(FabDt.Rows(Count)("MainFabric")) = "Y" Then
                        .Text = 1
                    Else
                        .Text = 0
                    End If
                    .Col = 12
                    .Text = Trim(FabDt.Rows(Count)("GroupList"))
                    .Col = 13
                    .Text = Trim(FabDt.Rows(Count)("Source"))
                    .Col = 14
                    .Text = Trim(FabDt.Rows(Count)("Supplier"))
                    .CellTag = Val(FabDt.Rows(Count)("SupplierId"))

                    .Col = COLREMARKS_FAB
                    .Text = Trim(FabDt.Rows(Count)("Remarks"))

                    .Col = 16
                    .Text = Trim(FabDt.Rows(Count)("StylishDesc"))
                    .CellTag = Val(FabDt.Rows(Count)("StylishId"))

                    .Col = COLFROMPADMA_FAB
                    .Text = Val(FabDt.Rows(Count)("FromTorsatra"))
                End With
            Next
            ' Runs once, after every row is in place.
            DisplayGroupName()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

#End Region

End Class
