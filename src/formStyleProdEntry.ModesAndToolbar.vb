Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Partial Public Class formStyleProdEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the selected work order's header values from ColNames into the header boxes and the
    ''' form caption. txtUnit.Tag gets a numeric Val, while txtCurrUnit and txtIssUnit keep the
    ''' trimmed text id in their Tag.
    ''' </summary>
    Private Sub PostHeader()
        txtBuyer.Text = Trim(ColNames.Buyer)
        txtOrderNo.Text = Trim(ColNames.OrderNo)
        txtStyle.Text = Trim(ColNames.Style_Art)
        txtGarment.Text = Trim(ColNames.Garment)
        txtWoDate.Text = Trim(ColNames.WoDt)
        txtUnit.Text = Trim(ColNames.Unit)
        txtUnit.Tag = Val(ColNames.unitid)

        txtCurrUnit.Text = Trim(ColNames.Unit)
        txtCurrUnit.Tag = Trim(ColNames.unitid)

        txtIssUnit.Text = Trim(ColNames.Unit)
        txtIssUnit.Tag = Trim(ColNames.unitid)

        lblProcess.Text = Trim(ColNames.Process)
        lblProcess.Tag = Val(ColNames.ProdProcessId)
        Me.Text = Trim(ColNames.Process)

        ' The Regular and Additional options are shown only for the first process in the chain;
        ' for any later process they are hidden.
        If ColNames.blnFstProc = False Then
            optRegular.Visible = False
            OptAdditional.Visible = False
        Else
            optRegular.Visible = True
            OptAdditional.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to its browse state, as on load, after a delete and on the Mode button.
    ''' Optype is set to "" so that a later LoadListNew fills the list and header but does not
    ''' rebuild the quantity grid.
    ''' </summary>
    Private Sub Init()
        ClearText()
        ToolbarWhenLoad(tbrGeneral)
        Ena_Head(True)
        Ena_Det(False)
        Optype = ""

        TxtProcess.Focus()
        lblMode.Text = "Mode"

    End Sub

    ''' <summary>
    ''' Prepares a fresh entry. Ena_Head(True) runs before txtProdNo is disabled, so the number box
    ''' stays locked while the detail controls open. Optype "New" is what lets LoadListNew rebuild
    ''' the grid.
    ''' </summary>
    Private Sub NewMode()
        ClearText()
        ToolbarWhenAdd(tbrGeneral)
        Ena_Head(True)
        txtProdNo.Enabled = False

        Ena_Det(True)
        Optype = "New"

        lblMode.Text = "New Mode:"

    End Sub

    ''' <summary>
    ''' Empties the entry. Setting MaxRows to 0 and then 1 drops every grid row and leaves one blank
    ''' row.
    ''' </summary>
    Private Sub ClearText()
        txtProdNo.Text = ""

        dtpProdDt.Value = Now
        txtRemarks.Text = ""
        grdDetails.MaxRows = 0
        grdDetails.MaxRows = 1

        TxtPresent.Text = ""
        Txtabsent.Text = ""

        txtEnterQty.Text = ""

        txtIpoNo2.Text = ""
        txtOrderNo.Text = ""
        txtWoDate.Text = ""
        txtGarment.Text = ""
        txtStyle.Text = ""
        txtUnit.Text = ""

        ' When chkHold is ticked, the selection boxes keep their text and Tag ids, so the next
        ' entry reuses the same buyer, season, unit, process, style and IPO. Otherwise each Tag is
        ' reset to 0.
        If chkHold.Checked = False Then
            txtBuyer.Text = ""
            txtBuyer.Tag = 0
            txtSeason.Text = ""
            txtSeason.Tag = 0
            txtProdUnit.Text = ""
            txtProdUnit.Tag = 0
            TxtProcess.Text = ""
            TxtProcess.Tag = 0
            TxtStyleh.Text = ""
            TxtStyleh.Tag = 0
            txtIpoNo.Text = ""
            txtIpoNo.Tag = 0

            txtCurrUnit.Text = ""
            txtCurrUnit.Tag = 0
            txtIssUnit.Text = ""
            txtIssUnit.Tag = 0

        End If

        ' ListView.Clear removes the columns as well as the items, which is why LoadListNew adds
        ' the Wono column again.
        lstWono.Clear()
        lstWono.Items.Clear()

        TxtProcess.Focus()

    End Sub

    ''' <summary>
    ''' Only the production number box belongs to the header group.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtProdNo.Enabled = Ena

    End Sub
    ''' <summary>
    ''' Toggles every control a user edits while entering quantities, including the grid and the
    ''' current and issue unit boxes.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)
        txtRemarks.Enabled = Ena
        TxtPresent.Enabled = Ena
        Txtabsent.Enabled = Ena
        dtpProdDt.Enabled = Ena
        grdDetails.Enabled = Ena

        txtCurrUnit.Enabled = Ena
        txtIssUnit.Enabled = Ena


    End Sub

    Private Sub frmProManEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Init()

    End Sub
    ''' <summary>
    ''' Bolds the header row (row 0) across the current MaxCols. LoadGridNew calls this before
    ''' AlignGrid resizes the columns, and ChangeColumns bolds the new header afterwards.
    ''' </summary>
    Private Sub SetFontBold()

        Dim i As Long

        With grdDetails

            .Row = 0
            For i = 1 To .MaxCols
                .Col = i
                .FontBold = True
            Next

        End With

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then calls SH_DlyProdDelete with the production id from txtProdNo.Tag
    ''' and the process id from TxtProcess.Tag. Val turns an empty Tag into 0. On success Init
    ''' resets the form; a thrown error is only shown, and the form keeps its state.
    ''' </summary>
    Private Function Delete()
        If MsgBox("Do You Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Function

        Try

            Dim prmProdNo As New WovenServ.SqlParameter
            Dim prmProdProcessId As New WovenServ.SqlParameter
            Dim objWovenService As New WovenServ.WovenService
            With prmProdNo
                .ParameterName = "@ProdNo"
                .DbType = WovenServ.DbType.Int64
                .Value = Val(txtProdNo.Tag)
            End With
            With prmProdProcessId
                .ParameterName = "@ProdProcessId"
                .DbType = WovenServ.DbType.Int64
                .Value = Val(TxtProcess.Tag)
            End With
            Dim PrmAll() As WovenServ.SqlParameter = {prmProdNo, prmProdProcessId}

            objWovenService.ExecuteProcedure("SH_DlyProdDelete", PrmAll)

            MsgBox("Records Deleted", MsgBoxStyle.Information, Me.Text)
            Init()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Function

    ''' <summary>
    ''' Builds a one-row "Head" table describing the production and its place in the process chain.
    ''' It also builds a colour filter, and sends both to NewDailyProdDel. An empty returned string
    ''' means the delete succeeded; any other text is shown as the error.
    ''' </summary>
    Private Sub DeleteOld()
        If MsgBox("Do You Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        Dim Dset As New DataSet("ProdEntry")
        Dim Dt As New DataTable()
        Dim Dc As New DataTable("Detail")
        Me.Cursor = Cursors.WaitCursor

        Dt = New DataTable("Head")
        With Dt

            .Columns.Add("ProdNo", Type.GetType("System.Int64"))
            .Columns.Add("ProdProcessId", Type.GetType("System.Int64"))
            .Columns.Add("PrevProdProcessId", Type.GetType("System.Int64"))
            .Columns.Add("NextProdProcessId", Type.GetType("System.Int64"))
            .Columns.Add("NextProc", Type.GetType("System.String"))
            .Columns.Add("FirstProc", Type.GetType("System.String"))
            .Columns.Add("WoNo", Type.GetType("System.Int64"))

        End With

        Dim Dr As DataRow
        Dr = Dt.NewRow
        Dr.Item("ProdNo") = Val(txtProdNo.Text)
        Dr.Item("ProdProcessId") = Val(ColNames.ProdProcessId)
        Dr.Item("WoNo") = Val(ColNames.WoNo)
        Dr.Item("PrevProdProcessId") = Trim(ColNames.PrevProdProcessId)
        Dr.Item("NextProdProcessId") = Trim(ColNames.NextProdProcessId)
        ' FirstProc and NextProc are sent as "Y"/"N" flags. NextProc carries blnLastProc.
        If ColNames.blnFstProc = True Then
            Dr.Item("FirstProc") = "Y"
        Else
            Dr.Item("FirstProc") = "N"
        End If
        If ColNames.blnLastProc = True Then
            Dr.Item("NextProc") = "Y"
        Else
            Dr.Item("NextProc") = "N"
        End If
        Dt.Rows.Add(Dr)

        Dset.Tables.Add(Dt)

        Dim strColor1 As String

        With grdDetails

            Dim i As Integer

            ' Steps through the three-row colour blocks. Row i+1 is the issue row, whose COLTOTAL
            ' cell decides whether the colour is included; row i holds the colour name in column
            ' 2.
            For i = 1 To .MaxRows Step 3
                .Row = i + 1
                .Col = COLTOTAL
                If Val(.Text) > 0 Then
                    .Row = i
                    .Col = 2
                    ' Quotes are doubled so a colour name can sit inside the SQL literal. For
                    ' example, Red and Navy with totals above zero build 'Red','Navy', after the
                    ' trailing comma is cut.
                    strColor1 = strColor1 & "'" & Replace(Trim(.Text), "'", "''") & "',"

                End If
            Next
            ' If no colour qualified, no IN clause is appended.
            If Len(strColor1) > 0 Then
                strColor1 = Microsoft.VisualBasic.Left(strColor1, Len(strColor1) - 1)
                strColor1 = " and Cur.Color in (" & strColor1 & ")"
            End If

        End With

        Dim ErrStr As String

        Try
            Dim objWovenService As New WovenServ.WovenService
            ErrStr = objWovenService.NewDailyProdDel(GetXMLDoc(Dset), strColor1)
            objWovenService = Nothing

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub

        End Try
        Me.Cursor = Cursors.Default
        If Trim(ErrStr) = "" Then
            Me.Cursor = Cursors.Default
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)

            Init()
        Else
            MsgBox(ErrStr, MsgBoxStyle.Critical, Me.Text)
        End If

    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Try
            With e.Button
                ' Dispatches on the button's Tag text, not its index. Any exception from the
                ' called routine is caught below and shown in a message box.
                Select Case .Tag
                    Case "Add"
                        NewMode()
                    Case "Edit"
                        ' In Edit, the production number is locked while the details open. Optype
                        ' "Edit" keeps LoadListNew from rebuilding the grid.
                        Optype = "Edit"

                        Ena_Head(False)
                        Ena_Det(True)
                        ToolbarWhenAdd(tbrGeneral)
                        dtpProdDt.Focus()
                        lblMode.Text = "Edit"
                    Case "Delete"
                        lblMode.Text = "Delete"
                        Delete()

                    Case "Exit"
                        Me.Close()

                    Case "Save"
                        Save()

                    Case "Mode"
                        ' Answering No keeps the current entry and its mode.
                        If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                        Init()
                        lblMode.Text = "Mode, Select Production No"
                    Case "Print"

                End Select

            End With
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F2→0, F3→1, F5→5, F6→2, F7→9, F8→7, F9→4,
    ''' F12→8. A hidden button is skipped, so the keys follow whatever the toolbar routines made
    ''' visible. F10 does nothing.
    ''' </summary>
    Private Sub frmPromanEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If

        If e.KeyCode = Keys.F3 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If

        If e.KeyCode = Keys.F5 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If

        If e.KeyCode = Keys.F6 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If

        If e.KeyCode = Keys.F7 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If

        If e.KeyCode = Keys.F8 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If

        If e.KeyCode = Keys.F9 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If

        If e.KeyCode = Keys.F10 Then
        End If

        If e.KeyCode = Keys.F12 Then
            Dim e1 As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then tbrGeneral_ButtonClick(sender, e1)
        End If

    End Sub

    ''' <summary>
    ''' Returns SQL text, assigned through the function name, for one colour's sizes in the current
    ''' work order. Column names come from ColNames. The total is the previous process column plus
    ''' this process's return column, and the already-finished figure is this process column plus
    ''' the previous return column.
    ''' </summary>
    Public Function ProcQry(ByVal blnNew As Boolean, ByVal StrColor As String, ByVal blnReg As Boolean, Optional ByVal lngProdNo As Long = 0) As String
        Dim TotalQty, RecCond, CurQty, AlreadyFin, AlreadyFinRet, StrRecNow, StrAlReadyFinQty, StrRetQty, TotalQtyEdit, RecNowEdit As String

        TotalQty = Trim(ColNames.PrevColName) + " + " + Trim(ColNames.CurColNameRet) + " as TotalQty,"


        StrAlReadyFinQty = Trim(ColNames.CurColName) + " + " + Trim(ColNames.PrevColNameRet) + " as AlReadyFinQty,"
        StrRecNow = " 0 as RecNow,"
        StrRetQty = " 0 as RetQty,"
        ' The balance is total minus already finished. For example, previous 100 and current
        ' return 5 give 105; current 60 and previous return 10 give 70, leaving a balance of 35.
        CurQty = Trim(ColNames.PrevColName) + " + " + Trim(ColNames.CurColNameRet) + "- (" + Trim(ColNames.CurColName) + " + " + Trim(ColNames.PrevColNameRet) + " )"

        TotalQtyEdit = Trim(ColNames.PrevColName) + " + " + Trim(ColNames.CurColNameRet) + " as TotalQty,"

        AlreadyFin = Trim(ColNames.CurColName) + " + " + Trim(ColNames.PrevColNameRet) + " - P.nQty as AlReadyFinQty, "
        RecNowEdit = " P.nQty as RecNow, "
        AlreadyFinRet = " P.RetQty as RetQty, "

        RecCond = Trim(ColNames.PrevColName) + " + " + Trim(ColNames.CurColNameRet) + "- (" + Trim(ColNames.CurColName) + " + " + Trim(ColNames.PrevColNameRet) + " )"

        ' For a new entry, each size row starts unselected with RecNow and RetQty at 0. When
        ' blnReg is True, sizes with a zero balance are left out.
        If blnNew = True Then
            ProcQry = " Select 0 as Sel, WoNo, Color, ASize,  " + Trim(TotalQty) + StrAlReadyFinQty + StrRecNow + StrRetQty + CurQty + " as BalQty" + _
                    " From tblWoDtl where WoNo = " & Val(ColNames.WoNo) & IIf(blnReg = True, " And " + CurQty + " <> 0 ", "") + " And Color = '" + Replace(Trim(StrColor), "'", "''") + "'" & " Order By ColorSlno, SizeSlNo "

        Else
            ' For an edit, the first half returns this production's saved sizes as selected. It
            ' subtracts P.nQty from the already-finished figure so the entry's own quantity is not
            ' counted twice. The union then adds the remaining sizes that have a balance and are
            ' not yet in this production.
            ProcQry = " Select 1 as Sel, W.WoNO, W.Color, W.ASize, " & TotalQtyEdit & AlreadyFin & RecNowEdit & AlreadyFinRet & RecCond & " as BalQty ,W.ColorSlNo, W.SizeSlNo" & _
            "   From tblWoDtl W, tblDailyProdDtl P" & _
            "  Where W.WoNo = " & Val(ColNames.WoNo) & " And ProdNo = " & Val(lngProdNo) & _
            " And W.WoNo = P.WoNo And W.Color = P.Color And W.ASize = P.ASize " & _
            " And P.Color = '" & Replace(Trim(StrColor), "'", "''") & "' And P.ProdProcessId = " & Val(ColNames.ProdProcessId) & _
            " Union " & _
            " Select  0 as Sel, WoNO, Color, ASize,  " + Trim(TotalQty) + StrAlReadyFinQty + StrRecNow + StrRetQty + CurQty & " as BalQty ,W.ColorSlNo, W.SizeSlNo" & _
            "    From tblWoDtl W where WoNo = " & Val(ColNames.WoNo) & _
            " And W.Color = '" & Replace(Trim(StrColor), "'", "''") & "' And " & CurQty & " <> 0 " & _
            " And W.ASize Not in (Select ASize from tblDailyProdDtl S Where ProdProcessId = " & Val(ColNames.ProdProcessId) & _
            " And ProdNo = " & Val(lngProdNo) & " And W.Color = S.Color " & _
            " And S.Color = '" & Replace(Trim(StrColor), "'", "''") & "' And W.ASize = S.ASize And W.WoNo = S.WoNo )" & _
            " Order By ColorSlno, SizeSlNo "

        End If

    End Function

    ''' <summary>
    ''' Asks MRetProdSize for the sizes of the buyer, style and process on screen. Table 0 lays out
    ''' the grid columns and table 1 feeds the work order list. It returns True only when sizes were
    ''' found, and False otherwise.
    ''' </summary>
    Private Function GetSizeRec() As Boolean

        Dim DSet As New DataSet()
        Dim prmBuyerId As New WovenServ.SqlParameter
        Dim prmStyle As New WovenServ.SqlParameter
        Dim prmProcessId As New WovenServ.SqlParameter

        With prmBuyerId
            .ParameterName = "@BuyerId"
            .DbType = WovenServ.DbType.Int64
            .Value = Val(txtBuyer.Tag)
        End With

        With prmStyle
            .ParameterName = "@Style"
            .DbType = WovenServ.DbType.String
            .Value = TxtStyleh.Text
        End With

        With prmProcessId
            .ParameterName = "@ProcessId"
            .DbType = WovenServ.DbType.Int64
            .Value = TxtProcess.Tag
        End With

        Dim ErrStr, strXml As String

        Try

            Dim objWovenService As New WovenServ.WovenService

            Dim PrmAll() As WovenServ.SqlParameter = {prmBuyerId, prmStyle, prmProcessId}
            strXml = objWovenService.FillDatasetFromProcedure("MRetProdSize", PrmAll).OuterXml
            DSet = GetDataSet(strXml, "")



        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function

        End Try
        If DSet.Tables.Count = 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
        Else
            If DSet.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
            Else

                AlignGrid(DSet.Tables(0))
                ' A second table must be present whenever the first has rows.
                ReturnWono((DSet.Tables(1)))
                GetSizeRec = True
            End If
        End If


    End Function
    ''' <summary>
    ''' Appends each work order number to the form-level Wono_ret as a comma list and cuts the
    ''' trailing comma. It adds to whatever Wono_ret already holds.
    ''' </summary>
    Public Sub ReturnWono(ByVal dt As DataTable)
        Dim intI As Integer
        For intI = 0 To dt.Rows.Count - 1
            Wono_ret &= dt.Rows(intI)(0) & ","
        Next
        If Len(Wono_ret) > 0 Then
            Wono_ret = Microsoft.VisualBasic.Left(Wono_ret, Len(Wono_ret) - 1)
        End If

    End Sub

    ''' <summary>
    ''' Lays out the grid columns: 1 Wono, 2 Color, 3 Line, 4 Worked, then one column per size, then
    ''' Total, Prev Total and Return Qty. With 4 sizes, the sizes take columns 5–8, COLADDTOTAL is
    ''' 9, COLTOTAL 10, COLRETURN 11, and MaxCols is 11.
    ''' </summary>
    Private Sub AlignGrid(ByVal Dt As DataTable, Optional ByVal blnEdit As Boolean = False)

        Dim i As Integer

        With grdDetails
            .MaxRows = 2
            .MaxCols = Dt.Rows.Count + 7
            .MaxRows = 2
            .ColsFrozen = 3
            .Row = 0
            .Col = 1
            .Text = "Wono"
            .Col = 2
            .Text = "Color"
            .Col = 3
            .Text = "Line"
            .Col = 4
            .Text = "Worked"

            ' ColSizes maps each Size row to its grid column and caption. LoadGridNew relies on it
            ' when writing quantities.
            ReDim ColSizes(Dt.Rows.Count - 1)

            For i = 0 To Dt.Rows.Count - 1

                .Col = i + 5
                .Text = Trim(Dt.Rows(i)("ASize"))
                ColSizes(i).SizeCol = i + 5
                ColSizes(i).SizeCap = Trim(Dt.Rows(i)("ASize"))

            Next i

            .Col = Dt.Rows.Count + 4 + 1
            .Text = "Total"
            COLADDTOTAL = Dt.Rows.Count + 4 + 1

            .Col = Dt.Rows.Count + 4 + 2
            .Text = "Prev Total"
            COLTOTAL = Dt.Rows.Count + 4 + 2

            .Col = Dt.Rows.Count + 4 + 3
            .Text = "Return Qty"
            COLRETURN = Dt.Rows.Count + 4 + 3

        End With
        ' Runs after all captions are written, so every header cell is turned into a button with
        ' its final text.
        ChangeColumns()

    End Sub

    ''' <summary>
    ''' Turns each header cell into a left-aligned button. The caption is read before CellType
    ''' changes and then reused as the button text.
    ''' </summary>
    Private Sub ChangeColumns()
        Dim HdrCap As String
        Dim i As Short
        With grdDetails
            .Row = 0

            For i = 1 To .MaxCols

                .Col = i
                .FontBold = True
                HdrCap = Trim(.Text)
                .CellType = FPSpread.CellTypeConstants.CellTypeButton
                .TypeButtonText = Trim(HdrCap)
                .TypeButtonAlign = FPSpread.TypeButtonAlignConstants.TypeButtonAlignLeft
                .TypeButtonTextColor = Color.Purple
                .TypeButtonColor = Color.Wheat
            Next
        End With

    End Sub

End Class
