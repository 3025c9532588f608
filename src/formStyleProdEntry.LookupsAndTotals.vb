' Handles the production-entry form's lookups and its quantity arithmetic. Most lookups fill the
' shared StrColName, StrColCap and StrColWidth arrays and HelpQry, open a frmHelp dialog, and read
' the picked row back from HelpDT into a textbox or grid cell, keeping the id in Tag; the unit
' lookups use clsGblSearch instead. Optype decides what runs: unit lookups need it non-empty, the
' sheet lookup needs it empty, and worker counts and Execute act only when it is "New". The grid
' is laid out in groups of three rows: a base row, an entered row and a third row holding base
' minus entered. Edits recompute that third row, the totals in COLADDTOTAL (and in COLTOTAL when
' optColor is unchecked) and the entered sum shown in txtEnterQty.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient


Partial Public Class formStyleProdEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column 3 of grid row Row with a line chosen from the current unit's lines. The name
    ''' goes into the cell text and the LineId into CellTag; if the dialog returns no rows the grid
    ''' is not changed.
    ''' </summary>
    Private Function LineHelp(ByVal Row As Integer, Optional ByVal DefText As String = "")
        Dim Strsql As String
        Dim frmH As frmHelp

        ' Lines are listed per unit, so a current unit id in the Tag is a precondition. A zero or
        ' non-numeric Tag stops here and moves focus to the current unit box.
        If Val(txtCurrUnit.Tag) = 0 Then
            MsgBox("Select the Current Unit", MsgBoxStyle.Information, Me.Text)
            txtCurrUnit.Focus()
            Exit Function
        End If

        Strsql = "select LineId,LineName from tbllinehdr where UnitId = " & txtCurrUnit.Tag

        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "LineId"
        StrColName(1) = "LineName"
        StrColCap(0) = "LineId"
        StrColCap(1) = "LineName"
        ' A width of 0 hides the id column but keeps it in HelpDT, where it is read for CellTag.
        StrColWidth(0) = 0
        StrColWidth(1) = 650

        HelpQry = Strsql
        frmH = New frmHelp
        If frmH.PopulateControls(1, "Line Help", 1, DefText, True) Then frmH.ShowDialog()
        ' Only the first row of HelpDT is used. An error while reading it is shown in a message
        ' box rather than raised to the caller.
        Try
            If HelpDT.Rows.Count > 0 Then
                grdDetails.Col = 3
                grdDetails.Row = Row
                grdDetails.Text = HelpDT.Rows(0)("LineName")
                grdDetails.CellTag = HelpDT.Rows(0)("LineId")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function
    ''' <summary>
    ''' Opens a sheet-number lookup over rDlyProdHelp and returns HelpDT as the dialog leaves it.
    ''' strCond is appended to the WHERE clause as it is, so it must begin with " And ".
    ''' </summary>
    Function SheetNo_Help(ByVal strCond As String, Optional ByVal blnPur As Boolean = False, Optional ByVal DefText As String = "") As DataTable
        Dim StrSql As String
        Dim NewHelp As frmHelp

        ' Runs only when Optype is empty; otherwise the function exits early and returns Nothing.
        If Optype <> "" Then
            Exit Function
        End If

        ' Dates are converted with style 103 (dd/mm/yyyy) for display, while the raw ProdDt is
        ' also returned under the name PoDt.
        StrSql = " Select ProdNo, Convert(Varchar(10), ProdDt,103)as ProdDt, Convert(Varchar(10), DelDt,103) as DelDt, " & _
                " Vendor, Remarks, ProdDt as PoDt, EntryType " & _
                "  From rDlyProdHelp Where ProdNo <> 0 " & strCond & _
                " Order By ProdNo Desc "

        ReDim StrColName(6)
        ReDim StrColCap(6)
        ReDim StrColWidth(6)
        StrColName(0) = "ProdNo"
        StrColName(1) = "ProdDt"
        StrColName(2) = "DelDt"
        StrColName(3) = "Vendor"
        StrColName(4) = "Remarks"
        StrColName(5) = "PoDt"
        StrColName(6) = "EntryType"
        StrColCap(0) = "Sheet No"
        If blnPur Then
            StrColCap(1) = "Sheet Date"
        Else
            StrColCap(1) = "Sheet Date"
        End If
        StrColCap(2) = "Del Date"
        StrColCap(3) = "Vendor"
        StrColCap(4) = "Remarks"
        StrColCap(6) = "Entry Type"
        ' With blnPur every visible column gets width 100. Otherwise the delivery date and vendor
        ' columns are hidden with width 0, and the sheet date and remarks columns are widened to
        ' 220.
        If blnPur Then
            StrColWidth(0) = 100
            StrColWidth(1) = 100
            StrColWidth(2) = 100
            StrColWidth(3) = 100
            StrColWidth(4) = 100
        Else
            StrColWidth(0) = 100
            StrColWidth(1) = 220
            StrColWidth(2) = 0
            StrColWidth(3) = 0
            StrColWidth(4) = 220
        End If
        ' PoDt and EntryType are always hidden but stay in the returned table.
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        HelpQry = StrSql

        NewHelp = New frmHelp
        If NewHelp.PopulateControls(0, "Sheet No Help", 1, DefText, True) Then NewHelp.ShowDialog()
        Try
            Return HelpDT
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
    End Function

    ''' <summary>
    ''' F12 or Enter in the sheet-number box opens the multi-sheet lookup, the same routine the
    ''' lblPoNo link label calls.
    ''' </summary>
    Private Sub txtProdNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProdNo.KeyDown
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            MultiProdHelp()
        End If
    End Sub
    ''' <summary>
    ''' Recomputes COLADDTOTAL for intActRow and for the row below it by summing columns 5 through
    ''' COLADDTOTAL - 1. For example, values 2, 3 and 5 give a total of 10.
    ''' </summary>
    Private Sub CalculateForRow(ByVal intActRow As Integer)
        Dim DblAddTotalNextRow As Double
        Dim DblAddTotalActRow As Double
        Dim intSize As Integer

        With grdDetails
            For intSize = 5 To COLADDTOTAL - 1
                .Row = intActRow
                .Col = intSize
                DblAddTotalActRow += Val(.Text)

                .Row = intActRow + 1
                .Col = intSize
                DblAddTotalNextRow += Val(.Text)
            Next

            .Row = intActRow
            .Col = COLADDTOTAL
            .Text = Val(DblAddTotalActRow)

            .Row = intActRow + 1
            .Col = COLADDTOTAL
            .Text = Val(DblAddTotalNextRow)

            ' When optColor is unchecked, COLTOTAL copies the sum across the size columns; when it
            ' is checked, COLTOTAL is left as entered.
            If optColor.Checked = False Then
                .Row = intActRow
                .Col = COLTOTAL
                .Text = Val(DblAddTotalActRow)

                .Row = intActRow + 1
                .Col = COLTOTAL
                .Text = Val(DblAddTotalNextRow)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Sums COLTOTAL over rows 2, 5, 8 and so on, which are the middle rows of each group, into
    ''' txtEnterQty. With MaxRows 6 it reads rows 2 and 5.
    ''' </summary>
    Private Sub CalcTotalQty()
        Dim intActRow As Integer
        Dim DblAddTotalNextRow As Double
        With grdDetails
            For intActRow = 2 To .MaxRows Step 3
                .Row = intActRow
                .Col = COLTOTAL
                DblAddTotalNextRow += Val(.Text)
            Next
            Me.txtEnterQty.Text = Val(DblAddTotalNextRow)
        End With
    End Sub
    ''' <summary>
    ''' Recomputes the row beneath the edited cell as the row above minus the edited row. Columns
    ''' COLTOTAL, COLRETURN, 2 and 3 are not recalculated, but the entered total is refreshed in
    ''' every case.
    ''' </summary>
    Private Sub grdDetails_Change(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent)
        Dim intActRow As Integer
        Dim DblActValue As Double
        Dim DblPrevValue As Double

        With grdDetails
            Select Case e.col
                Case COLTOTAL, COLRETURN, 2, 3

                Case Else
                    ' The row comes from ActiveRow rather than the event arguments, so the edited
                    ' cell must still be the active one. The cell above is read as the base, and
                    ' the cell below receives the result.
                    intActRow = .ActiveRow
                    .Row = intActRow - 1
                    .Col = .ActiveCol
                    DblPrevValue = Val(.Text)
                    .Row = intActRow
                    DblActValue = Val(.Text)
                    .Row = intActRow + 1
                    ' Negative differences are clamped to 0. Base 10 with entered 4 gives 6; base
                    ' 4 with entered 10 gives 0.
                    If Val(DblPrevValue) - Val(DblActValue) > 0 Then
                        .Text = DblPrevValue - DblActValue
                    Else
                        .Text = 0
                    End If
                    Call CalculateForRow(intActRow)
            End Select
        End With
        Call CalcTotalQty()
    End Sub

    ''' <summary>
    ''' Rebuilds every group of three rows from scratch. For each size column the third row becomes
    ''' the first row minus the second, clamped at 0, and the second and third rows get their sums
    ''' in COLADDTOTAL.
    ''' </summary>
    Private Sub PostTotal()
        Dim rowcount As Long
        Dim NextRowAddTotal As Double
        Dim PrevRowQty As Double
        Dim ActRowQty As Double
        Dim NextRowQty As Double
        Dim RemRowQty As Double
        Dim FirstRowQty As Double
        Dim colcount As Long
        Dim ReqRowQty As Double

        With grdDetails
            ' Groups start at rows 1, 4, 7 and so on, and each pass reads and writes rows rowcount
            ' through rowcount + 2.
            For rowcount = 1 To .MaxRows Step 3
                NextRowAddTotal = 0
                ReqRowQty = 0
                RemRowQty = 0
                For colcount = 5 To COLADDTOTAL - 1
                    .Row = rowcount
                    .Col = colcount
                    ReqRowQty = Val(.Text)
                    .Row = rowcount + 1
                    .Col = colcount
                    NextRowQty = Val(.Text)
                    NextRowAddTotal += Val(NextRowQty)
                    .Row = rowcount + 2
                    .Col = colcount
                    ' For example, a first row of 8 and a second row of 3 put 5 in the third row,
                    ' while a second row of 9 puts 0 there. RemRowQty adds up these clamped
                    ' values.
                    If Val(ReqRowQty) - Val(NextRowQty) > 0 Then
                        .Text = Val(ReqRowQty) - Val(NextRowQty)
                    Else
                        .Text = 0
                    End If
                    RemRowQty += Val(.Text)
                Next
                .Row = rowcount + 1
                .Col = COLADDTOTAL
                .Text = Val(NextRowAddTotal)
                .Row = rowcount + 2
                .Col = COLADDTOTAL
                .Text = Val(RemRowQty)

                If optColor.Checked = False Then
                    .Row = rowcount + 1
                    .Col = COLTOTAL
                    .Text = Val(NextRowAddTotal)
                    .Row = rowcount
                    .Col = COLTOTAL
                    PrevRowQty = Val(.Text)
                    .Row = rowcount + 2
                    .Col = COLTOTAL
                    ' Unlike the per-column values, this COLTOTAL difference is not clamped. A
                    ' first-row total of 20 with an entered sum of 25 writes -5.
                    .Text = Val(PrevRowQty) - Val(NextRowAddTotal)
                End If
            Next
        End With
    End Sub
    Private Sub ChangeCellType(Optional ByVal blnStatic As Boolean = True)
    End Sub


    Private Sub grdDetails_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent)
    End Sub
    Private Sub lblPoNo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblPoNo.LinkClicked
        MultiProdHelp()
    End Sub
    Private Sub chkAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub gptMid_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles gptMid.Enter
    End Sub
    Private Sub lblWoNo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Call CurrentUnit()
    End Sub
    ''' <summary>
    ''' Picks the issued unit from the general account master, limited to account types U and S, and
    ''' stores the name in Text and the numeric id in Tag. It does nothing when Optype is empty or
    ''' the search returns no selection.
    ''' </summary>
    Private Sub IssuedUnit()
        Dim StrCond As String
        If Optype = "" Then Exit Sub
        Dim objGblSearch As New clsGblSearch
        Dim GenMaster As New clsGblSearch.GenMasterType
        StrCond = " And AccType in ('U','S') "
        GenMaster = objGblSearch.GeneralMaster(StrCond, "Issued Unit Help", Trim(txtIssUnit.Text))
        If GenMaster.Ret Then
            txtIssUnit.Text = Trim(GenMaster.AccName)
            txtIssUnit.Tag = Val(GenMaster.AccId)
        End If
    End Sub
    ''' <summary>
    ''' Runs the same search as IssuedUnit for the current unit. After a pick it reloads the worker
    ''' counts for that unit and moves focus to the issued-unit box.
    ''' </summary>
    Private Sub CurrentUnit()
        Dim StrCond As String
        If Optype = "" Then Exit Sub
        Dim objGblSearch As New clsGblSearch
        Dim GenMaster As New clsGblSearch.GenMasterType
        StrCond = " And AccType in ('U','S') "
        GenMaster = objGblSearch.GeneralMaster(StrCond, "Current Unit Help", Trim(txtCurrUnit.Text))
        If GenMaster.Ret Then
            txtCurrUnit.Text = Trim(GenMaster.AccName)
            txtCurrUnit.Tag = Val(GenMaster.AccId)
            Call GetWorkers()
            txtIssUnit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies the present and absent worker counts for the current unit from the first matching row
    ''' of ProductionDS's Worker table. This happens only in "New" mode and only when the table
    ''' exists; otherwise the boxes keep their values.
    ''' </summary>
    Private Function GetWorkers()
        Dim Drw() As DataRow

        ' Any exception during the lookup is caught and ignored, so the counts stay as they were.
        Try
            If Optype = "New" Then
                If ProductionDS.Tables.Contains("Worker") Then
                    ' The filter compares CurrUnitId as a quoted string against the Tag value, so
                    ' the Tag must hold the id as set by CurrentUnit or BtnExecute_Click.
                    Drw = ProductionDS.Tables("Worker").Select(" CurrUnitId = '" & txtCurrUnit.Tag & "'")
                    If Drw.Length > 0 Then
                        TxtPresent.Text = Val(Drw(0)("PreWorker"))
                        Txtabsent.Text = Val(Drw(0)("AbsWorker"))
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Function

    Private Sub txtCurrUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrUnit.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            Call CurrentUnit()
            Exit Sub
        End If

    End Sub

    Private Sub txtIssUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIssUnit.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            Call IssuedUnit()
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Call IssuedUnit()
    End Sub

    Private Sub TxtPresent_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPresent.KeyPress
        ' Lets through digits, the decimal point, Enter and Backspace; any other key is marked
        ' handled so it never reaches the box. VB evaluates And before Or, so the two digit-range
        ' tests bind as a pair.
        If (e.KeyChar >= "0" And e.KeyChar <= "9" Or e.KeyChar = "." Or e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = Chr(Keys.Back)) Then
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub Txtabsent_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtabsent.KeyPress
        ' Uses the same key filter as TxtPresent for the absent count.
        If (e.KeyChar >= "0" And e.KeyChar <= "9" Or e.KeyChar = "." Or e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = Chr(Keys.Back)) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtPresent_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPresent.KeyDown
        ' Enter moves focus from the present count to the absent count.
        If e.KeyCode = Keys.Enter Then Txtabsent.Focus()
    End Sub

    Private Sub Lbprocess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbprocess.Click
        ' Builds a synthetic F12 key event so that clicking the label follows the same path as
        ' pressing F12 in the process box.
        Dim evnt As New System.Windows.Forms.KeyEventArgs(Keys.F12)
        TxtProcess_KeyDown(sender, evnt)
    End Sub

    Private Sub Lbstyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbstyle.Click
        ' Likewise sends a synthetic F12 to the style box so the label opens the style lookup.
        Dim ENVT As New System.Windows.Forms.KeyEventArgs(Keys.F12)
        TxtStyleh_KeyDown(sender, ENVT)
    End Sub

    Private Sub TxtProcess_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtProcess.KeyDown
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            ProcessHelp()
        ElseIf e.KeyCode = Keys.Back Then
            TxtProcess.Tag = 0
        End If
    End Sub

    Private Sub TxtStyleh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtStyleh.KeyDown
        If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
            StyleHelp()
        ElseIf e.KeyCode = Keys.Back Then
            TxtStyleh.Tag = 0
        End If
    End Sub

    Private Sub txtProdNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProdNo.TextChanged

    End Sub
    ''' <summary>
    ''' Opens a process lookup limited to rows with ProdPurchase 'N' and a Type other than 'P'. On a
    ''' pick it stores the id in Tag and the name in Text, then moves focus to the style box.
    ''' </summary>
    Private Sub ProcessHelp1(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Dim StrCond1 As String
        Dim newhelp As frmHelp
        Try
            ReDim StrColName(1)
            ReDim StrColCap(1)
            ReDim StrColWidth(1)
            StrColName(0) = "ProdProcessId"
            StrColName(1) = "ProdName"
            StrColCap(0) = "ProdProcessId"
            StrColCap(1) = "ProdName"
            StrColWidth(0) = 0
            StrColWidth(1) = 250

            newhelp = New frmHelp
            StrCond1 = ""

            StrCond1 = " and ProdPurchase = 'N' and Type <> 'P' "

            ' "where 1=1" lets the condition string be appended starting with " and ". The NOLOCK
            ' hint reads the table without taking shared locks.
            HelpQry = "  SELECT ProdProcessId,ProdName FROM TBLPRODPROCESSMST(nolock) where 1=1  " & StrCond1
            If newhelp.PopulateControls(1, "Process Help", 1, StrDefText, True) Then newhelp.ShowDialog()

            ' Closing the dialog without a selection leaves the process box unchanged.
            If HelpDT.Rows.Count = 0 Then Exit Sub
            TxtProcess.Tag = HelpDT.Rows(0)("ProdProcessId")
            TxtProcess.Text = HelpDT.Rows(0)("ProdName")
            TxtStyleh.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Fills txtSeason with the chosen season name and puts its id in Tag; nothing changes if no
    ''' season is picked.
    ''' </summary>
    Private Function SeasonHelp2(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Dim newhelp As frmHelp
        Try
            ReDim StrColName(1)
            ReDim StrColCap(1)
            ReDim StrColWidth(1)
            StrColName(0) = "SeasonId"
            StrColName(1) = "Season"
            StrColCap(0) = "SeasonId"
            StrColCap(1) = "Season"
            StrColWidth(0) = 0
            StrColWidth(1) = 700

            newhelp = New frmHelp
            HelpQry = " select SeasonId,Season from tblSeasonMst "
            If newhelp.PopulateControls(0, "Season Help", 0, StrDefText, True) Then newhelp.ShowDialog()

            If HelpDT.Rows.Count = 0 Then Exit Function
            txtSeason.Text = HelpDT.Rows(0)("Season")
            txtSeason.Tag = HelpDT.Rows(0)("SeasonId")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function
    ''' <summary>
    ''' Lists distinct styles for the chosen process, narrowed by buyer, season and production unit
    ''' when those Tags hold positive ids. Only the style text is filled in.
    ''' </summary>
    Private Sub StyleHelp1(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Dim StrCond1 As String
        Dim newhelp As frmHelp
        ' A process must be chosen first because the query always filters on D.ProdProcessId.
        If TxtProcess.Tag = 0 Then
            MsgBox("Select The Process", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Try
            ReDim StrColName(0)
            ReDim StrColCap(0)
            ReDim StrColWidth(0)
            StrColName(0) = "Style"
            StrColCap(0) = "Style"
            StrColWidth(0) = 250

            newhelp = New frmHelp
            StrCond1 = " and D.ProdProcessId = " & Val(TxtProcess.Tag)
            If Val(txtBuyer.Tag) > 0 Then
                StrCond1 = StrCond1 & " and O.BuyerId = " & Val(txtBuyer.Tag)
            End If
            If Val(txtSeason.Tag) > 0 Then
                StrCond1 = StrCond1 & " and O.SeasonId = " & Val(txtSeason.Tag)
            End If
            If Val(txtProdUnit.Tag) > 0 Then
                StrCond1 = StrCond1 & " and H.UnitId = " & Val(txtProdUnit.Tag)
            End If
            ' The joins keep only orders that have an order process row and a work-order header
            ' with LotClose 'N', and that are neither closed nor cancelled.
            HelpQry = "  select distinct style from  tblorderdtl as O,tblOrderProcDtl as D,tblwohdr as H " & _
                    " where O.OrderId = D.OrderId And O.OrderId = H.OrderId  and H.LotClose = 'N'" & _
                    " and O.Closed = 'N' and O.Cancelled = 'N' " & StrCond1
            If newhelp.PopulateControls(0, "Style Help", 0, StrDefText, True) Then newhelp.ShowDialog()
            If HelpDT.Rows.Count = 0 Then Exit Sub
            TxtStyleh.Text = HelpDT.Rows(0)("Style")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing without a style, and after that check acts only in "New" mode.
    ''' </summary>
    Private Sub BtnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExecute.Click
        Try
            If Trim(TxtStyleh.Text).Length = 0 Then
                MsgBox("Select the style.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            If Optype = "New" Then
                ' If RetrNew reports failure, Init resets the form. On success a chosen production
                ' unit is copied into both the current and issued unit boxes, and its worker
                ' counts are loaded.
                If RetrNew() = False Then
                    Init()
                Else
                    If Val(txtProdUnit.Tag) > 0 Then
                        txtCurrUnit.Text = txtProdUnit.Text
                        txtCurrUnit.Tag = txtProdUnit.Tag
                        txtIssUnit.Text = txtProdUnit.Text
                        txtIssUnit.Tag = txtProdUnit.Tag
                        GetWorkers()
                    End If
                    ChangeCellType(True)
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the grid's Change event. Columns COLTOTAL, COLRETURN and 1 through 4 are left alone;
    ''' any other column recomputes the row below the edit and the row totals. txtEnterQty is
    ''' refreshed after every change.
    ''' </summary>
    Private Sub grdDetails_Change1(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdDetails.Change
        Dim intActRow As Integer
        Dim DblActValue As Double
        Dim DblPrevValue As Double

        With grdDetails
            Select Case e.col
                Case COLTOTAL, COLRETURN, 2
                Case 3
                Case 1
                Case 4
                Case Else
                    intActRow = .ActiveRow
                    .Row = intActRow - 1
                    .Col = .ActiveCol
                    DblPrevValue = Val(.Text)
                    .Row = intActRow
                    DblActValue = Val(.Text)
                    ' The result goes to the row after the active one; for example, 12 above and 5
                    ' in the active row put 7 below.
                    .Row = intActRow + 1
                    If Val(DblPrevValue) - Val(DblActValue) > 0 Then
                        .Text = DblPrevValue - DblActValue
                    Else
                        .Text = 0
                    End If
                    Call CalculateForRow(intActRow)
            End Select
        End With
        Call CalcTotalQty()
    End Sub

    ''' <summary>
    ''' Turns the double-clicked work order yellow, returns the previously highlighted item to
    ''' white, and loads that work order's header from ProductionDS.
    ''' </summary>
    Private Sub lstWono_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstWono.DoubleClick
        If lstWono.SelectedItems.Count = 0 Then Exit Sub
        ' SelectedItem holds the index of the last highlighted item and must be a valid index
        ' here, or Items(SelectedItem) throws.
        lstWono.Items(SelectedItem).BackColor = System.Drawing.Color.White
        lstWono.SelectedItems(0).BackColor = System.Drawing.Color.Yellow
        ' The index is saved after the colours change, so the next selection can reset this item
        ' back to white.
        SelectedItem = lstWono.Items.IndexOf(lstWono.SelectedItems(0))

        LoadHeader(ProductionDS, lstWono.SelectedItems(0).Text)
    End Sub

    Private Sub lstWono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstWono.KeyDown
        ' Enter on the list does the same as a double-click; other keys are ignored.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If lstWono.SelectedItems.Count = 0 Then Exit Sub
        lstWono.Items(SelectedItem).BackColor = System.Drawing.Color.White
        lstWono.SelectedItems(0).BackColor = System.Drawing.Color.Yellow
        SelectedItem = lstWono.Items.IndexOf(lstWono.SelectedItems(0))
        LoadHeader(ProductionDS, lstWono.SelectedItems(0).Text)
    End Sub

End Class
