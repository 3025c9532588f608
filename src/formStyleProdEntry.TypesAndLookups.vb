' Defines the per-process record and size-column types for the production entry form, plus the
' handlers that run its lookup fields and quantity grid. Each lookup box shows text in Text and
' keeps the chosen id in Tag. Enter or F12 opens a search through clsGblSearch, or through
' frmHelp, which reads the shared HelpQry and HelpDT. Clicking a label replays F12 on the matching
' box, and Backspace or blank text resets Tag to 0 so the next lookup runs again. Buyer and season
' ids narrow the production unit search. Grid lines span three rows each, and the auto check box
' copies or restores second-row quantities per size.
Partial Public Class formStyleProdEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields group company, order, work order, unit and process details, pairing the previous,
    ''' current and next process each with a column name, a Ret column name and (for previous and
    ''' next) a process id, plus flags for first, last and next process.
    ''' </summary>
    Structure ProcType

        Dim Company As String

        Dim CompanyId As Integer
        Dim Buyer As String
        Dim IpoNo As String
        Dim Style_Art As String
        Dim OrderNo As String
        Dim Garment As String
        Dim Season As String

        Dim WoNo As Long
        Dim WoDt As String

        Dim Unit As String
        Dim unitid As Integer

        Dim ProdProcessId As Long
        Dim Process As String
        Dim ProdCode As String
        Dim PrevColName As String
        Dim PrevColNameRet As String
        Dim PrevProdProcessId As Long
        Dim CurColName As String
        Dim CurColNameRet As String
        Dim NextColName As String
        Dim NextColNameRet As String
        Dim NextProdProcessId As Long

        Dim blnFstProc As Boolean
        Dim blnLastProc As Boolean
        Dim blnNextProc As Boolean
        Dim ProdSeq As String
    End Structure

#Disable Warning BC42105 ' Function doesn't return a value on all code paths

    Private Enum Incr
        INCRORDERQTY = 1
        INCRISSQTY = 2
        INCRBALQTY = 3
    End Enum

    ''' <summary>
    ''' Maps a size caption to its grid column; ColSizes holds these in column order, and the grid
    ''' handlers treat the last element's SizeCol as the rightmost size column.
    ''' </summary>
    Private Structure Sizes
        Dim SizeCap As String
        Dim SizeCol As Long
    End Structure

    ''' <summary>
    ''' F12 or Enter in column 3 opens LineHelp only while that cell's CellTag is 0, i.e. no line is
    ''' chosen yet. Enter elsewhere walks right to the next editable cell, then to COLRETURN, then
    ''' down to the next line's first editable size.
    ''' </summary>
    Private Sub grdDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        Dim col As Integer = grdDetails.ActiveCol
        Dim I As Integer
        Dim Sz As Integer

        If e.keyCode = System.Windows.Forms.Keys.F12 Then
            If grdDetails.ActiveCol = 3 Then
                grdDetails.Row = grdDetails.ActiveRow
                grdDetails.Col = grdDetails.ActiveCol
                If Val(grdDetails.CellTag) = 0 Then
                    LineHelp(grdDetails.Row, grdDetails.Text)
                    Exit Sub
                End If
            End If
        End If

        'Pressing Enter following action occurs

        If e.keyCode = System.Windows.Forms.Keys.Enter Then

            If grdDetails.ActiveCol = 3 Then
                grdDetails.Row = grdDetails.ActiveRow
                grdDetails.Col = grdDetails.ActiveCol
                If Val(grdDetails.CellTag) = 0 Then
                    LineHelp(grdDetails.Row, grdDetails.Text)
                    Exit Sub
                End If

            Else

                'Cursor is moved from line option to qty of first size
                grdDetails.Row = grdDetails.ActiveRow
                ' Static text cells are skipped, so with the cursor in column 4 and sizes in 5 to
                ' 8 where 5 is static, focus lands on 6.
                For I = col + 1 To ColSizes(UBound(ColSizes)).SizeCol
                    grdDetails.Col = I
                    If grdDetails.CellType <> FPSpread.CellTypeConstants.CellTypeStaticText Then
                        grdDetails.Focus()
                        grdDetails.Action = FPSpread.ActionConstants.ActionActiveCell
                        Exit Sub
                    End If
                Next I

                'When cursor reaches last size of a row comes at return column ie present column of next line

                If grdDetails.Col = ColSizes(UBound(ColSizes)).SizeCol Then

                    ' Reached only when no editable size lay to the right, because the loop leaves
                    ' Col on the last size column; if the active column was already past it, Col
                    ' stays on the active column and this jump is skipped.
                    grdDetails.Col = COLRETURN
                    If grdDetails.CellType <> FPSpread.CellTypeConstants.CellTypeStaticText Then
                        grdDetails.Focus()
                        grdDetails.Action = FPSpread.ActionConstants.ActionActiveCell
                        Exit Sub
                    End If
                End If

                'Moves cursor from completed qty of Row to incremented qty of next`Row
                If grdDetails.ActiveRow < grdDetails.MaxRows - 1 Then
                    ' Lines use three rows each, so adding 3 keeps the same row position in the
                    ' next line; for example, active row 2 with MaxRows 9 moves to row 5.
                    grdDetails.Row = grdDetails.ActiveRow + 3
                    For Sz = 0 To UBound(ColSizes)
                        grdDetails.Col = ColSizes(Sz).SizeCol
                        If grdDetails.CellType <> FPSpread.CellTypeConstants.CellTypeStaticText Then
                            grdDetails.Focus()
                            grdDetails.Action = FPSpread.ActionConstants.ActionActiveCell
                            Exit Sub
                        End If
                    Next
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Steps through the first row of each three-row line (1, 4, 7, and so on) and acts only where
    ''' column 2 holds "1". For each size, the first row's quantity is copied into the second row
    ''' when checked. When unchecked, the second row gets back the value saved in Quantity. The
    ''' grid's change handler is then called with a built change event so totals update as if the
    ''' cell were typed.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuto.CheckedChanged
        Dim QtyActBal As Integer
        Dim Row1 As Integer
        Dim Sz As Integer
        With grdDetails
            For Row1 = 1 To .MaxRows Step 3
                .Row = Row1
                .Col = 2
                If .Value = "1" Then
                    For Sz = 0 To UBound(ColSizes)
                        .Row = Row1
                        .Col = ColSizes(Sz).SizeCol
                        ' Val gives 0 for blank or non-numeric text, so an empty first-row cell
                        ' copies as 0.
                        QtyActBal = Val(.Text)
                        .Row = Row1 + 1
                        .Col = ColSizes(Sz).SizeCol

                        ' Only number cells are touched; static or other cell types keep their
                        ' contents in both directions.
                        If .CellType = FPSpread.CellTypeConstants.CellTypeNumber Then
                            .Focus()
                            .Action = FPSpread.ActionConstants.ActionActiveCell
                            If chkAuto.Checked = True Then
                                ' The typed value is saved before being overwritten, and
                                ' unchecking restores whatever was saved at the most recent check.
                                Quantity(.Col)(.Row) = Val(.Text)
                                .Text = CStr(QtyActBal)
                            Else
                                .Text = CStr(Quantity(.Col)(.Row))
                            End If

                            Dim myEventArgs As New AxFPSpread._DSpreadEvents_ChangeEvent(.Col, .Row)
                            grdDetails_Change1(sender, myEventArgs)
                        End If
                    Next
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Enter chains focus through the header fields, here from remarks to the present count and,
    ''' below, from the absent count to the current unit.
    ''' </summary>
    Private Sub txtRemarks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemarks.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtPresent.Focus()
        End If
    End Sub

    Private Sub Txtabsent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtabsent.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCurrUnit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sends a synthetic F12 so clicking the label opens the same lookup as the key.
    ''' </summary>
    Private Sub lblBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Dim KeyAscii As New KeyEventArgs(Keys.F12)
        txtBuyer_KeyDown(sender, KeyAscii)
    End Sub

    ''' <summary>
    ''' The box's current text seeds the search; on success the name goes to Text and the id to Tag,
    ''' which the production unit lookup later filters by.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim StrSearch As String = ""
        Dim clsSearch As New clsGblSearch
        Dim Buyer As New clsGblSearch.BuyerType
        Buyer = clsSearch.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If Buyer.Ret = True Then
            txtBuyer.Text = Trim(Buyer.Buyer)
            txtBuyer.Tag = Trim(CStr(Buyer.BuyerId))
        End If
    End Sub

    ''' <summary>
    ''' The season search is seeded with the buyer box's text; a chosen season's id is stored in
    ''' txtSeason.Tag.
    ''' </summary>
    Private Sub SeasonHelp()
        Dim StrSearch As String = ""
        Dim clsSearch As New clsGblSearch
        Dim Season As New clsGblSearch.SeasonType
        Season = clsSearch.SeasonMaster(Trim(txtBuyer.Text))
        If Season.Ret = True Then
            txtSeason.Text = Trim(Season.Season)
            txtSeason.Tag = Trim(CStr(Season.SeasonId))
        End If
    End Sub

    ''' <summary>
    ''' Runs only while Tag is 0, so once a unit is picked Enter does nothing until clearing the
    ''' text resets Tag. The filter starts with " 1=1 " so each condition can be added with " and ".
    ''' For example, buyer 12 and season 3 give " 1=1  and BuyerId = 12 and Seasonid = 3" against
    ''' ProcessView.
    ''' </summary>
    Private Function ProdUnitHelp()

        If Val(txtProdUnit.Tag) = 0 Then
            Dim clsSearch As New clsGblSearch
            Dim HlpRet As New clsGblSearch.GeneralDistinctHlp
            Dim strSearch As String
            strSearch = " 1=1 "
            If Val(txtBuyer.Tag) > 0 Then
                strSearch = strSearch & " and BuyerId = " & txtBuyer.Tag
            End If
            If Val(txtSeason.Tag) > 0 Then
                strSearch = strSearch & " and Seasonid = " & txtSeason.Tag
            End If

            HlpRet = clsSearch.GeneralDistinctHelpID("Production Unit Help", "UnitName,UnitId", New String() {"UnitName", "UnitId"}, New String() {"UnitName", "UnitId"}, "ProcessView", strSearch, Trim(txtProdUnit.Text))
            If HlpRet.Ret = True Then
                txtProdUnit.Text = Trim(HlpRet.RetVal)
                txtProdUnit.Tag = Val(HlpRet.RetValID)
                TxtProcess.Focus()
                Exit Function
            End If
        End If


    End Function

    ''' <summary>
    ''' The filter ends with its own order by Slno, so it only works where the search places it at
    ''' the end of the query; a hit moves focus to the style box.
    ''' </summary>
    Private Function ProcessHelp()
        Dim clsSearch As New clsGblSearch
        Dim HlpRet As New clsGblSearch.GeneralDistinctHlp
        Dim strSearch As String

        strSearch = " 1=1 and type in ('c','I','s','x','z') order by Slno "
        HlpRet = clsSearch.GeneralHelpID("Process Help", "ProdName,ProdProcessID", New String() {"ProdName", "ProdProcessID"}, New String() {"Process", "ProcessId"}, "TblProdProcessMst", strSearch, Trim(TxtProcess.Text))
        If HlpRet.Ret = True Then
            TxtProcess.Text = Trim(HlpRet.RetVal)
            TxtProcess.Tag = Val(HlpRet.RetValID)
            TxtStyleh.Focus()
        End If

    End Function

    ''' <summary>
    ''' Lists distinct style numbers with no filter and fills only Text, leaving Tag untouched;
    ''' IpoHelp reads this text to narrow its search.
    ''' </summary>
    Private Sub StyleHelp()
        Dim clsSearch As New clsGblSearch
        Dim HlpRet As New clsGblSearch.GeneralDistinctHlp
        Dim strSearch As String
        strSearch = ""
        HlpRet = clsSearch.GeneralDistinctHelp("StyleNo", "Style", "Qrybookedorders", strSearch, "")
        If HlpRet.Ret = True Then
            TxtStyleh.Text = Trim(HlpRet.RetVal)
        End If
    End Sub

    ''' <summary>
    ''' Runs only while Tag is 0. A style filter is added with single quotes doubled, so O'Neil
    ''' becomes 'O''Neil'. Tag receives Val of the chosen number, which reads only its leading
    ''' digits.
    ''' </summary>
    Private Function IpoHelp()
        Dim strSearch As String
        If Val(txtIpoNo.Tag) = 0 Then
            Dim clsSearch As New clsGblSearch
            Dim HlpRet As New clsGblSearch.IPONO
            strSearch = ""
            If Trim(TxtStyleh.Text).Length > 0 Then
                strSearch = strSearch & " and StyleNo = '" & Replace(TxtStyleh.Text, "'", "''") & "'"
            End If

            HlpRet = clsSearch.IPOHelp(txtIpoNo.Text, strSearch, True, False, False, 1)
            If HlpRet.Ret = True Then
                txtIpoNo.Text = Trim(HlpRet.Ipono)
                txtIpoNo.Tag = Val(HlpRet.Ipono)

            End If
        End If

    End Function

    ''' <summary>
    ''' Backspace clears only Tag, not the text, so later unit lookups stop filtering by the old
    ''' buyer.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            BuyerHelp()
        ElseIf e.KeyCode = Keys.Back Then
            txtBuyer.Tag = 0
        End If
    End Sub

    Private Sub lblSeason_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Dim KeyAscii As New KeyEventArgs(Keys.F12)
        txtSeason_KeyDown(sender, KeyAscii)
    End Sub

    ''' <summary>
    ''' Focus moves to the production unit box after the lookup whether or not a season was picked.
    ''' </summary>
    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            SeasonHelp()
            txtProdUnit.Focus()
        ElseIf e.KeyCode = Keys.Back Then
            txtSeason.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Builds the shared HelpQry for frmHelp, listing seasons of orders that are neither closed nor
    ''' cancelled, filtered by buyer when one is chosen. After the dialog closes, the first row of
    ''' HelpDT fills Tag and Text, and any error is shown in a message box.
    ''' </summary>
    Private Function SeasonHelp1(ByVal strDefText As String)
        Dim fhelp As frmHelp
        Dim HelpRetTitle(1) As String
        Dim HelpRetURN(1) As String
        Dim HeadSize(1) As String
        Dim strValue As String
        Dim Ret As Boolean
        HelpRetTitle(0) = "SeasonId"
        HelpRetTitle(1) = "Season"

        HelpRetURN(0) = "SeasonId"
        HelpRetURN(1) = "Season"

        HeadSize(0) = "0"
        HeadSize(1) = "520"

        If Val(txtBuyer.Tag) > 0 Then
            strValue = " and O.BuyerId = " & txtBuyer.Tag
        End If
        HelpQry = " select distinct S.Season,S.SeasonId " & _
                  "  from tblSeasonMst as S,tblorderdtl as O " & _
                  " where S.SeasonId = O.SeasonId and O.Closed = 'N' and O.Cancelled = 'N' " & strValue


        fhelp = New frmHelp
        Ret = fhelp.PopulateControls(1, "Season Master", 1, Trim(strDefText), True)
        If Ret = True Then fhelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                txtSeason.Tag = Val(HelpDT.Rows(0).Item("SeasonId"))
                txtSeason.Text = Trim(HelpDT.Rows(0).Item("Season"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    Private Sub lblProdUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblProdUnit.Click
        Dim KeyAscii As New KeyEventArgs(Keys.F12)
        txtProdUnit_KeyDown(sender, KeyAscii)
    End Sub

    Private Sub txtProdUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProdUnit.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            ProdUnitHelp()
        End If
    End Sub

    ''' <summary>
    ''' Joins work orders to orders and tblGenMst to list unit names, filtered by the chosen buyer
    ''' and season. The first HelpDT row is read by position, item 1 as the name and item 0 as the
    ''' id, matching the select order.
    ''' </summary>
    Private Function ProdUnitHelp1(ByVal StrDefText As String)
        Dim fhelp As frmHelp
        Dim HelpRetTitle(1) As String
        Dim HelpRetURN(1) As String
        Dim HeadSize(1) As Integer
        Dim strValue As String
        Dim RetVal As Boolean
        HelpRetTitle(0) = "UnitId"
        HelpRetTitle(1) = "UnitName"

        HelpRetURN(0) = "UnitId"
        HelpRetURN(1) = "UnitName"

        HeadSize(0) = 0
        HeadSize(1) = 520

        If Val(txtBuyer.Tag) > 0 Then
            strValue = strValue & " and O.BuyerId = " & txtBuyer.Tag
        End If
        If Val(txtSeason.Tag) > 0 Then
            strValue = strValue & " and O.SeasonId = " & txtSeason.Tag
        End If

        HelpQry = " select distinct unitId,G.AccName as UnitName " & _
                  " from tblWoHdr as H,tblOrderDtl as O,tblGenMst as G " & _
                  " where H.OrderId = O.OrderId And H.UnitId = G.AccId " & strValue

        fhelp = New frmHelp
        RetVal = fhelp.PopulateControls(0, "Unit Help", 1, Trim(StrDefText), True)
        If RetVal = True Then fhelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                txtProdUnit.Text = HelpDT.Rows(0).Item(1).ToString
                txtProdUnit.Tag = HelpDT.Rows(0).Item(0).ToString
                TxtProcess.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    Private Sub lblIpoNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIpoNo.Click
        Dim KeyAscii As New KeyEventArgs(Keys.F12)
        txtIpoNo_KeyDown(sender, KeyAscii)
    End Sub

    Private Sub txtIpoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            IpoHelp()
        End If
    End Sub


    ''' <summary>
    ''' Blanking the text resets Tag so ProdUnitHelp will search again on the next Enter.
    ''' </summary>
    Private Sub txtProdUnit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProdUnit.KeyUp
        If Trim(txtProdUnit.Text).Length = 0 Then txtProdUnit.Tag = 0
    End Sub

    ''' <summary>
    ''' Same reset for the IPO box, letting IpoHelp reopen once the text is cleared.
    ''' </summary>
    Private Sub txtIpoNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpoNo.TextChanged
        If Trim(txtIpoNo.Text).Length = 0 Then txtIpoNo.Tag = 0
    End Sub

    ''' <summary>
    ''' Backspace (key code 8) in column 3 resets CellTag to 0, which re-enables LineHelp for that
    ''' row in the key-down handler.
    ''' </summary>
    Private Sub grdDetails_KeyPressEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyPressEvent) Handles grdDetails.KeyPressEvent
        If e.keyAscii = 8 Then
            If grdDetails.ActiveCol = 3 Then
                grdDetails.Row = grdDetails.ActiveRow
                grdDetails.Col = grdDetails.ActiveCol
                grdDetails.CellTag = 0
            End If
        End If
    End Sub

    Private Sub txtRemarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRemarks.TextChanged

    End Sub

End Class
