' Connects keys, edits and combo picks in the fabric, trims and process spread grids of the
' costing form to lookup dialogs and recalculation routines. Each lookup helper calls a
' clsGblSearch search and, only when it returns Ret True, writes the chosen name into the cell
' Text and its numeric id into the CellTag. CellTag acts as the resolved marker: KeyUp sets it
' back to 0 when a lookup cell is emptied, and Enter or F2 in KeyDown opens a lookup only while it
' is 0. Changes to cost-bearing columns recompute totals, using the factory routines when the form
' Tag is "FCostingApproval" or "factory". Key codes 13, 113 and 123 are Enter, F2 and F12.
Imports ADODB
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps SuppType to an account-type filter: "F" gives F only, "U" gives U, S and O, and any
    ''' other value, including the default "T", gives T and P. Fabric column 14 passes "F" and
    ''' process column 6 passes "U". If the search is cancelled or fails, the cell is left unchanged
    ''' and any exception is only shown in a message box.
    ''' </summary>
    Private Sub SuplierHelp(ByVal strDefltxt As String, ByVal GridName As AxFPSpread.AxvaSpread, ByVal ActRow As Integer, ByVal ActCol As Integer, Optional ByVal SuppType As String = "T")
        Dim strCond As String
        Dim objGblSearch As New clsGblSearch
        Dim SuplierType As New clsGblSearch.GenMasterType
        Try
            If SuppType = "F" Then
                strCond = " And AccType in ('F') "
            Else
                If SuppType = "U" Then
                    strCond = " And AccType in ('U','S','O') "
                Else
                    strCond = " And AccType in ('T','P') "

                End If
            End If

            ' The condition starts with " And", so it is handed over as an extra clause rather
            ' than a complete filter.
            SuplierType = objGblSearch.GeneralMaster(strCond, "Supplier Help", Trim(strDefltxt))
            If SuplierType.Ret = True Then
                With GridName
                    .Row = ActRow
                    .Col = ActCol
                    .Text = Trim(SuplierType.AccName)
                    ' Val turns a non-numeric id into 0, which would leave the cell looking
                    ' unresolved, so Enter would open the lookup again.
                    .CellTag = Val(SuplierType.AccId)

                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Same account-type mapping as SuplierHelp, but it uses TrimSupMaster with column alias A. The
    ''' default "T" case also filters by the trim id held in column 2 of ActRow.
    ''' </summary>
    Private Sub TrimSuplierHelp(ByVal strDefltxt As String, ByVal GridName As AxFPSpread.AxvaSpread, ByVal ActRow As Integer, ByVal ActCol As Integer, Optional ByVal SuppType As String = "T")
        Dim strCond As String
        Dim objGblSearch As New clsGblSearch
        Dim SuplierType As New clsGblSearch.GenMasterType
        Try
            If SuppType = "F" Then
                strCond = " And A.AccType in ('F') "
            Else
                If SuppType = "U" Then
                    strCond = " And A.AccType in ('U','S','O') "
                Else
                    strCond = " And A.AccType in ('T','P') "
                    ' The row's trim id is 0 if no trim has been picked yet, so the filter then matches
                    ' TrimId = 0.
                    GridName.Row = ActRow
                    GridName.Col = 2
                    ' The id is joined into the SQL text as a number; for a CellTag of "37" the
                    ' condition ends with " And  tr.TrimId =37".
                    strCond = strCond & " And  tr.TrimId =" & Val(GridName.CellTag)

                End If
            End If

            SuplierType = objGblSearch.TrimSupMaster(strCond, "Supplier Help", Trim(strDefltxt))
            If SuplierType.Ret = True Then
                With GridName
                    .Row = ActRow
                    .Col = ActCol
                    .Text = Trim(SuplierType.AccName)
                    .CellTag = Val(SuplierType.AccId)

                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Always writes to GrdTrims, whatever grid the caller is on, and fills most of the row from
    ''' the picked trim, not just the lookup cell.
    ''' </summary>
    Private Sub TrimsHelp(ByVal strDefltxt As String, ByVal ActRow As Integer, ByVal ActCol As Integer)
        Dim strCond As String
        Dim objGblSearch As New clsGblSearch
        Dim ProdCat As New clsGblSearch.TrimCodeType
        Try

            ProdCat = objGblSearch.TrimITemCodee(Trim(strDefltxt), strCond, 1, True, "M")
            If ProdCat.Ret = True Then
                GrdTrims.Row = ActRow
                GrdTrims.Col = ActCol
                GrdTrims.Text = Trim(ProdCat.TrimDesc)
                GrdTrims.CellTag = Val(ProdCat.TrimID)
                ' Last picked trim id.
                trimId = Val(ProdCat.TrimID)
                ' Columns 4 and 6 get nonzero CellTags here, so Enter or F2 on them skips the UOM
                ' lookup until their text is cleared.
                GrdTrims.Col = 4
                GrdTrims.Text = Trim(ProdCat.UOM)
                GrdTrims.CellTag = Val(ProdCat.UOMID)
                GrdTrims.Col = 5
                ' The rate is stored through Val, so the cell holds a plain number and not the
                ' text from the search.
                GrdTrims.Text = Val(ProdCat.Rate)
                GrdTrims.Col = 6
                GrdTrims.Text = Trim(ProdCat.RateUOM)
                GrdTrims.CellTag = Val(ProdCat.RateUOMID)
                GrdTrims.Col = 7
                GrdTrims.Text = Trim(ProdCat.Currency)
                ' Column 10 is the same column whose combo change triggers the trims
                ' recalculation.
                GrdTrims.Col = 10
                GrdTrims.Text = "Common"


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the supplier lookups, with no filter condition: on Ret True the description
    ''' and the id go into the given cell.
    ''' </summary>
    Private Sub StylishHelp(ByVal strDefltxt As String, ByVal GridName As AxFPSpread.AxvaSpread, ByVal ActRow As Integer, ByVal ActCol As Integer)
        Dim objGblSearch As New clsGblSearch
        Dim StylishType As New clsGblSearch.StylishType

        Try
            StylishType = objGblSearch.StylishMaster(Trim(strDefltxt))
            With GridName
                If StylishType.Ret = True Then
                    .Row = ActRow
                    .Col = ActCol
                    .Text = Trim(StylishType.StylishDesc)
                    .CellTag = Val(StylishType.StylishId)
                End If
            End With
            StylishType = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)


        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Searches only processes with Active='Y'. On a pick it fills the process name, the currency
    ''' and the Common marker on the row, plus the two paid-by columns.
    ''' </summary>
    Private Sub ProcessHelp(ByVal strDefltxt As String, ByVal GridName As AxFPSpread.AxvaSpread, ByVal ActRow As Integer, ByVal ActCol As Integer)
        Dim objGblSearch As New clsGblSearch
        Dim strCond As String = "and Active='Y'"

        Dim ProdProcesstype As New clsGblSearch.ProdProcessType

        Try
            ProdProcesstype = objGblSearch.ProdProcessHelp(Trim(strDefltxt), "", "", strCond)

            If ProdProcesstype.Ret = True Then
                With GridName
                    .Row = ActRow
                    ' Column 2 is used whatever ActCol is; the only caller invokes it from column
                    ' 2, so the two agree.
                    .Col = 2
                    .Text = Trim(ProdProcesstype.ProdName)
                    .CellTag = Val(ProdProcesstype.ProdProcessId)
                    .Col = 5
                    .Text = "Common"
                    .Col = 3
                    ' The currency is copied from the form's currency box with its tag, so column
                    ' 3 is normally already resolved and F2 there skips the currency lookup.
                    .Text = Trim(txtCurrency.Text)
                    .CellTag = Val(txtCurrency.Tag)
                    .Col = 9
                    ' Column 9 holds PaidByTorsatra as 1 or 0, and column 10 shows it as "Yes" or
                    ' "No". The two columns must stay in step.
                    If Trim(ProdProcesstype.PaidByTorsatra) = "Y" Then
                        .Text = 1
                    Else
                        .Text = 0
                    End If
                    .Col = 10
                    If Trim(ProdProcesstype.PaidByTorsatra) = "Y" Then
                        .Text = "Yes"
                    Else
                        .Text = "No"
                    End If

                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        Finally

        End Try
    End Sub
#Region "Grd Fabric Events"
    Private Sub GrdFabric_Change(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles GrdFabric.Change

    End Sub

    ''' <summary>
    ''' Column 12 is the combo that KeyDown defaults to "Group1"; changing it re-runs
    ''' FabricCalculation.
    ''' </summary>
    Private Sub GrdFabric_ComboSelChange(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ComboSelChangeEvent) Handles GrdFabric.ComboSelChange
        If GrdFabric.ActiveCol = 12 Then
            FabricCalculation()
        End If
    End Sub

    Private Sub GrdFabric_ClickEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ClickEvent) Handles GrdFabric.ClickEvent

    End Sub

    ''' <summary>
    ''' Recalculates on each edit of column 5 or column 7, so totals follow the text as it is typed.
    ''' </summary>
    Private Sub GrdFabric_EditChange(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles GrdFabric.EditChange
        With GrdFabric
            If .ActiveCol = 5 Or .ActiveCol = 7 Then
                FabricCalculation()
            End If

        End With
    End Sub

    ''' <summary>
    ''' Emptying a lookup cell (2, 6, 8, 9, 14 or 16) sets its CellTag back to 0 so the next Enter
    ''' or F2 searches again. For example, a fabric cell with tag 15 that is cleared gets tag 0, and
    ''' Enter then opens FabricHelp with the new text.
    ''' </summary>
    Private Sub GrdFabric_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles GrdFabric.KeyUpEvent
        With GrdFabric
            Select Case .ActiveCol
                Case (4 - 2)
                    .Row = .ActiveRow
                    .Col = 2
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
                Case 6, 8
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
                Case 9
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
                Case 14
                    .Row = .ActiveRow
                    .Col = 14
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
                Case 16
                    .Row = .ActiveRow
                    .Col = 16
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
            End Select

        End With
    End Sub

    ''' <summary>
    ''' F12 calls LoadFabricFromBeforeRow for the active row only once column 2 of that row holds a
    ''' fabric id; an unresolved row is left untouched.
    ''' </summary>
    Private Sub GrdFabric_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles GrdFabric.KeyDownEvent
        If e.keyCode = 123 Then
            With GrdFabric
                .Row = .ActiveRow
                .Col = 2
                If Val(.CellTag) = 0 Then
                    Exit Sub
                End If
                LoadFabricFromBeforeRow(GrdFabric.ActiveRow)
            End With
        End If
        ' Before any lookup, Enter or F2 fills blank defaults on the active row: "Group1" in
        ' column 12, "LS" in column 13 and the form currency in column 9. Only the Text is set, so
        ' column 9 keeps tag 0 until the currency is confirmed.
        If e.keyCode = 13 Or e.keyCode = 113 Then
            With GrdFabric


                .Row = .ActiveRow
                .Col = 12
                If Len(Trim(.Text)) = 0 Then
                    .Text = "Group1"
                End If

                .Row = .ActiveRow
                .Col = 13
                If Len(Trim(.Text)) = 0 Then
                    .Text = "LS"
                End If
                .Col = 9
                If Len(Trim(.Text)) = 0 Then
                    .Text = Trim(txtCurrency.Text)
                End If

                ' Each lookup column opens its search only while its CellTag is 0; a resolved cell
                ' returns at once.
                Select Case .ActiveCol
                    Case (4 - 2)
                        .Row = .ActiveRow
                        .Col = 2
                        If Not Val(.CellTag) = 0 Then
                            Exit Sub
                        End If
                        ' Column 1 of the row is set to 1 after the fabric search returns, whether
                        ' or not a fabric was chosen.
                        FabricHelp(Trim(.Text), .ActiveRow, .ActiveCol)
                        .Row = .ActiveRow
                        .Col = 1
                        .Text = 1
                    Case 6, 8
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        If Not Val(.CellTag) = 0 Then
                            Exit Sub
                        End If
                        UOMHelp(Trim(.Text), GrdFabric, .ActiveRow, .ActiveCol, False)
                    Case 9
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        ' Enter with a form currency copies it and its id straight into the cell.
                        ' F2, or Enter with a blank form currency, opens the currency lookup even
                        ' if the cell is already resolved.
                        If Trim(txtCurrency.Text) <> "" And e.keyCode = 13 Then
                            .Text = Trim(txtCurrency.Text)
                            .CellTag = Val(txtCurrency.Tag)
                        Else
                            currencyHelp(Trim(.Text), GrdFabric, .ActiveRow, .ActiveCol, False)
                        End If
                    Case 14
                        .Row = .ActiveRow
                        .Col = 14
                        If Not Val(.CellTag) = 0 Then
                            Exit Sub
                        End If
                        SuplierHelp(Trim(.Text), GrdFabric, .ActiveRow, .ActiveCol, "F")
                    Case 16
                        .Row = .ActiveRow
                        .Col = 16
                        If Not Val(.CellTag) = 0 Then
                            Exit Sub
                        End If
                        StylishHelp(Trim(.Text), GrdFabric, .ActiveRow, .ActiveCol)

                End Select
            End With
        End If
    End Sub
#End Region

#Region "Grd Trims Evenst"
    ''' <summary>
    ''' The form Tag decides between the factory and the standard trims calculation; every trims
    ''' handler below makes the same choice.
    ''' </summary>
    Private Sub GrdTrims_ComboSelChange(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ComboSelChangeEvent) Handles GrdTrims.ComboSelChange
        If GrdTrims.ActiveCol = 10 Then
            If Tag = "FCostingApproval" Or Tag = "factory" Then
                TrimsCalculationsFactory()
            Else
                TrimsCalculations()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Recalculates while quantity or rate columns 3 to 6, column 10 or column 14 are being edited.
    ''' </summary>
    Private Sub GrdTrims_EditChange(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles GrdTrims.EditChange
        With GrdTrims
            Select Case .ActiveCol
                Case 3 To 6, 10, 14
                    If Tag = "FCostingApproval" Or Tag = "factory" Then
                        TrimsCalculationsFactory()
                    Else
                        TrimsCalculations()
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' As in the fabric grid, emptying a lookup cell sets its CellTag back to 0. The UOM columns 4
    ''' and 6 also recalculate right away, since clearing a unit changes the row cost.
    ''' </summary>
    Private Sub GrdTrims_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles GrdTrims.KeyUpEvent
        With GrdTrims
            Select Case .ActiveCol
                Case (4 - 2)
                    .Row = .ActiveRow
                    .Col = 2
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
                Case 4, 6

                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
                    If Tag = "FCostingApproval" Or Tag = "factory" Then
                        TrimsCalculationsFactory()
                    Else
                        TrimsCalculations()
                    End If
                Case 7
                    .Row = .ActiveRow
                    .Col = 9
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
                Case 11
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If

                Case 13
                    .Row = .ActiveRow
                    .Col = 14
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Enter or F2 first defaults column 9 to "LS" and column 7 to the form currency on the active
    ''' row, then opens the lookup for the active column.
    ''' </summary>
    Private Sub GrdTrims_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles GrdTrims.KeyDownEvent

        If e.keyCode = 13 Or e.keyCode = 113 Then
            With GrdTrims
                .Row = .ActiveRow
                .Col = 9
                If Len(Trim(.Text)) = 0 Then
                    .Text = "LS"

                End If
                .Col = 7
                If Len(Trim(.Text)) = 0 Then
                    .Text = Trim(txtCurrency.Text)
                End If
                Select Case .ActiveCol
                    Case (4 - 2)
                        .Row = .ActiveRow
                        .Col = 2
                        If Not Val(.CellTag) = 0 Then
                            Exit Sub
                        End If
                        ' Besides the lookup cell, TrimsHelp also sets the UOM, rate, currency and
                        ' Common columns, and sets trimId.
                        TrimsHelp(Trim(.Text), .ActiveRow, .ActiveCol)
                        .Row = .ActiveRow
                        .Col = 1
                        .Text = 1
                    ' The two cases are columns 4 and 6. After the UOM pick the row is
                    ' recalculated, because the unit feeds the cost.
                    Case (6 - 2), (8 - 2)
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        If Not Val(.CellTag) = 0 Then
                            Exit Sub
                        End If
                        ' UOMHelp gets GrdTrims with False as its last argument, the same value
                        ' the fabric grid passes for its UOM columns.
                        UOMHelp(Trim(.Text), GrdTrims, .ActiveRow, .ActiveCol, False)
                        If Tag = "FCostingApproval" Or Tag = "factory" Then
                            TrimsCalculationsFactory()
                        Else
                            TrimsCalculations()
                        End If
                    Case 7
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        If Trim(txtCurrency.Text) <> "" And e.keyCode = 13 Then
                            .Text = Trim(txtCurrency.Text)
                            .CellTag = Val(txtCurrency.Tag)
                        Else
                            currencyHelp(Trim(.Text), GrdTrims, .ActiveRow, .ActiveCol, False)
                        End If
                    Case 11
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        If Not Val(.CellTag) = 0 Then
                            Exit Sub
                        End If
                        ' Uses the trim supplier search, which filters by the trim id in column 2
                        ' of the active row.
                        TrimSuplierHelp(Trim(.Text), GrdTrims, .ActiveRow, .ActiveCol, "T")
                    Case 13
                        .Row = .ActiveRow
                        .Col = 14
                        If Not Val(.CellTag) = 0 Then
                            Exit Sub
                        End If
                        StylishHelp(Trim(.Text), GrdTrims, .ActiveRow, .ActiveCol)
                End Select

            End With
        End If
    End Sub
#End Region

#Region "Grd Process Events"
    ''' <summary>
    ''' Column 5 is the column ProcessHelp fills with "Common"; changing its combo recalculates the
    ''' process costs.
    ''' </summary>
    Private Sub GrdProcess_ComboSelChange(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ComboSelChangeEvent) Handles GrdProcess.ComboSelChange
        With GrdProcess
            If .ActiveCol = 5 Then
                If Tag = "FCostingApproval" Or Tag = "factory" Then
                    ProcCalculationsFactory()
                Else
                    ProcCalculations()
                End If

            End If

        End With
    End Sub
    ''' <summary>
    ''' Recalculates while column 4 or column 9 is edited; column 9 is the 1/0 paid-by value that
    ''' ProcessHelp sets.
    ''' </summary>
    Private Sub GrdProcess_EditChange(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles GrdProcess.EditChange
        With GrdProcess
            Select Case .ActiveCol
                Case 4, 9
                    If Tag = "FCostingApproval" Or Tag = "factory" Then
                        ProcCalculationsFactory()
                    Else
                        ProcCalculations()
                    End If
            End Select

        End With
    End Sub
    ''' <summary>
    ''' Clears the CellTag of lookup columns 2, 3 and 6 when their text is emptied, so Enter or F2
    ''' can open the matching lookup again.
    ''' </summary>
    Private Sub GrdProcess_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles GrdProcess.KeyUpEvent
        With GrdProcess
            Select Case .ActiveCol
                Case (4 - 2)
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
                Case (5 - 2)
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
                Case (8 - 2)
                    .Row = .ActiveRow
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If

                Case (10 - 2)
                    .Row = .ActiveRow
                    ' Typing in column 8 resets column 8's own CellTag, which the Enter/F2
                    ' handler checks.
                    .Col = .ActiveCol
                    If Trim(.Text) = "" Then
                        .CellTag = 0
                    End If
            End Select

        End With
    End Sub
    ''' <summary>
    ''' Enter or F2 runs the process lookup in column 2, the currency in column 3, the supplier
    ''' (types U, S, O) in column 6 and the stylish lookup in column 8.
    ''' </summary>
    Private Sub GrdProcess_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles GrdProcess.KeyDownEvent

        If e.keyCode = 13 Or e.keyCode = 113 Then
            With GrdProcess

                Select Case .ActiveCol
                    Case (4 - 2)
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        If Not Val(.CellTag) = 0 Then
                            Exit Sub
                        End If
                        ProcessHelp(Trim(.Text), GrdProcess, .ActiveRow, .ActiveCol)
                        .Row = .ActiveRow
                        .Col = 1
                        .Text = 1
                    Case (5 - 2)
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        ' Unlike the fabric and trims grids, the F2 path here checks the CellTag
                        ' first, so a currency already resolved by ProcessHelp is not looked up
                        ' again.
                        If Trim(txtCurrency.Text) <> "" And e.keyCode = 13 Then
                            .Text = Trim(txtCurrency.Text)
                            .CellTag = Val(txtCurrency.Tag)
                        Else
                            If Not Val(.CellTag) = 0 Then
                                Exit Sub
                            End If
                            currencyHelp(Trim(.Text), GrdProcess, .ActiveRow, .ActiveCol, False)
                        End If
                    Case (8 - 2)
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        If Not Val(.CellTag) = 0 Then
                            Exit Sub
                        End If
                        SuplierHelp(Trim(.Text), GrdProcess, .ActiveRow, .ActiveCol, "U")
                    Case (10 - 2)
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        If Not Val(.CellTag) = 0 Then
                            Exit Sub
                        End If
                        StylishHelp(Trim(.Text), GrdProcess, .ActiveRow, .ActiveCol)
                End Select

            End With
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Any combo pick in GrdMisc recalculates, with no check on which column changed.
    ''' </summary>
    Private Sub GrdMisc_ComboSelChange(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ComboSelChangeEvent) Handles GrdMisc.ComboSelChange
        MISCalculations()
    End Sub


End Class
