' Runs the sample entry form's event handling and fills its assortment grid. AlignGrid_Edit builds
' the grdAssort header from the "SampleSize" table and returns the size count.
' Retrieve_AssortDetails needs that count to read "SampleColor", where each colour takes one row
' per size, in header order. The last grid column holds a per-row total, and txtTotAssort holds
' the sum of those totals; grid edit and focus events recompute both. Several text boxes highlight
' on focus, label clicks open lookups or clear selections based on a control's Tag, and function
' keys are routed to toolbar buttons.
#Region "Imports"
Imports System
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.data.OleDb
Imports System.Windows.Forms
#End Region

Partial Public Class frmSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the number of size rows, which the caller must pass to Retrieve_AssortDetails as
    ''' intSizeCount. Column 1 is "Color", size i goes in column i+2, and the last column (MaxCols =
    ''' sizes + 2) is "Total". For example, 3 sizes give 5 columns, with sizes in columns 2 to 4. If
    ''' the table has no rows, is absent, or any step throws, the function ends without a Return and
    ''' the caller gets 0.
    ''' </summary>
    Private Function AlignGrid_Edit(ByVal Ds As DataSet) As Integer

        Dim i, j As Integer


        Try
            ' A nonzero row count converts to True, so the header is only built when at least one
            ' size exists.
            If Ds.Tables("SampleSize").Rows.Count Then
                With grdAssort

                    ' The two extra columns are the colour name on the left and the row total on
                    ' the right.
                    .MaxCols = Ds.Tables("SampleSize").Rows.Count + 2

                    'Set the Column Header
                    .Row = 1
                    .Col = 1
                    .Text = "Color"
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    For i = 0 To Ds.Tables("SampleSize").Rows.Count - 1
                        .Row = 1
                        .Col = i + 2
                        ' Size labels come from ASize, trimmed, in the table's row order; the body
                        ' fill relies on this same order.
                        .Text = Trim(Ds.Tables("SampleSize").Rows(i).Item("ASize"))
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        ' Only size columns get a fixed width; the colour and total columns keep
                        ' whatever width they already have.
                        .ColWidth(.Col) = 8
                    Next

                    .Row = 1
                    .Col = .MaxCols
                    .Text = "Total"
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                End With
                Return Ds.Tables("SampleSize").Rows.Count
            End If
        Catch ex As Exception
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Fills the body rows by walking "SampleColor" sequentially with mRowid across all colours, so
    ''' the table must be grouped by colour with sizes in header order. The colour name and ColorId
    ''' are read from the first row of each group. Example: 2 colours × 3 sizes = 6 rows; grid row 2
    ''' reads table rows 0–2 and grid row 3 reads rows 3–5. intSizeCount must be nonzero. Any
    ''' exception stops the fill, leaving whatever cells were already written.
    ''' </summary>
    Private Sub Retrieve_AssortDetails(ByVal Ds As DataSet, ByVal intSizeCount As Integer)

        Dim cnt, Row, Col, QtyTotal, mRowid As Integer
        Try
            If Ds.Tables.Contains("SampleColor") Then
                If Ds.Tables("SampleColor").Rows.Count > 0 Then
                    With grdAssort
                        ' One header row plus one row per colour group; 6 table rows with 3 sizes
                        ' give MaxRows = 3.
                        .MaxRows = Ds.Tables("SampleColor").Rows.Count / intSizeCount + 1
                        mRowid = 0
                        For Row = 1 To Ds.Tables("SampleColor").Rows.Count / intSizeCount
                            .Row = Row + 1
                            .Col = 1
                            .Text = Trim(Ds.Tables("SampleColor").Rows(mRowid).Item("Colour"))
                            ' The colour's id is kept in the cell's CellTag, so it travels with
                            ' the displayed name.
                            .CellTag = Trim(Ds.Tables("SampleColor").Rows(mRowid).Item("ColorId"))

                            QtyTotal = 0
                            For Col = 1 To intSizeCount
                                .Row = Row + 1
                                .Col = Col + 1
                                ' Val turns the quantity into a number, keeping leading digits;
                                ' text that does not start with a number becomes 0.
                                .Text = Val(Ds.Tables("SampleColor").Rows(mRowid).Item("OrdQty"))
                                QtyTotal = QtyTotal + Val(Ds.Tables("SampleColor").Rows(mRowid).Item("OrdQty"))
                                mRowid = mRowid + 1
                            Next
                            ' Writes the row sum into the Total column; quantities 5, 10 and 0
                            ' give 15.
                            .Row = Row + 1
                            .Col = .MaxCols
                            .Text = Val(QtyTotal)
                            QtyTotal = 0

                        Next
                        ' The grand total restarts at 0 and adds the Total cell of every row whose
                        ' colour cell is not blank. The header row passes that check, but its
                        ' "Total" label adds 0 through Val. grdAssort_LostFocus repeats this same
                        ' loop.
                        txtTotAssort.Text = 0
                        For cnt = 1 To grdAssort.MaxRows
                            grdAssort.Row = cnt
                            grdAssort.Col = 1
                            If Not Trim(grdAssort.Text) = "" Then
                                grdAssort.Col = grdAssort.MaxCols
                                txtTotAssort.Text = Val(txtTotAssort.Text) + Val(grdAssort.Text)
                            End If
                        Next

                    End With
                End If
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Fires as a cell enters or leaves edit mode; rows 0 and 1 (the header) are ignored. A colour
    ''' that ColorDuplicate reports is rejected: a message is shown, the cell is cleared and the
    ''' grid gets focus again. Otherwise the active row's Total is rebuilt from columns 2 to
    ''' MaxCols-1.
    ''' </summary>
    Private Sub grdAssort_EditModeEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdAssort.EditModeEvent

        Dim ColumnName, TextTotal As String
        Dim Total As Double
        Dim Row, Col, J As Integer


        If grdAssort.ActiveRow = 0 Then Exit Sub
        If grdAssort.ActiveRow = 1 Then Exit Sub

        ' A non-empty, non-duplicate colour drops out of the Select and still triggers the total
        ' recompute. Because the first Case already takes column 1, the second Case only acts for
        ' the Total column, where it exits without recomputing.
        Select Case grdAssort.ActiveCol
            Case 1 'Column Color
                ' The colour name is read from e.row, not from ActiveRow.
                grdAssort.GetText(1, e.row, ColumnName)
                If Len(ColumnName) = 0 Then Exit Sub
                If ColorDuplicate(ColumnName) = True Then
                    MsgBox("Duplicate Color Name Found ," & ColumnName, MsgBoxStyle.Critical, Me.Name)
                    grdAssort.Row = e.row
                    grdAssort.Col = 1
                    grdAssort.Text = ""
                    grdAssort.Focus()
                    grdAssort.Action = 0
                    Exit Sub
                End If
            Case 1, grdAssort.MaxCols
                Exit Sub
        End Select

        ' The Total cell is reset to 0 and then increased column by column. Sizes 4, blank and 6
        ' give 10, because Val turns the blank into 0.
        With grdAssort
            .Row = .ActiveRow
            .Col = grdAssort.MaxCols
            .Text = 0
            For J = 2 To grdAssort.MaxCols - 1
                .Col = J
                Total = CDbl(Val(.Text))
                .Col = grdAssort.MaxCols
                .Text = CDbl(Val(.Text)) + Total

            Next
        End With



    End Sub
    Private Sub grdFabDetails_EditModeEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdFabDetails.EditModeEvent

        If grdFabDetails.ChangeMade = False Then Exit Sub

        Dim CValue1, CValue2, tCValue1, tCValue2 As Double
    End Sub
    Private Sub grdTrimDetails_EditModeEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdTrimDetails.EditModeEvent
        If grdTrimDetails.ChangeMade = False Then Exit Sub
        Dim CValue1, CValue2, tCValue1, tCValue2 As Double
    End Sub
    ''' <summary>
    ''' Rebuilds txtTotAssort by the same rule as the end of Retrieve_AssortDetails. Row-total
    ''' changes made by grdAssort_EditModeEvent reach the grand total only when focus leaves the
    ''' grid.
    ''' </summary>
    Private Sub grdAssort_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAssort.LostFocus
        Dim cnt As Integer
        txtTotAssort.Text = 0
        For cnt = 1 To grdAssort.MaxRows
            grdAssort.Row = cnt
            grdAssort.Col = 1
            If Not Trim(grdAssort.Text) = "" Then
                grdAssort.Col = grdAssort.MaxCols
                txtTotAssort.Text = Val(txtTotAssort.Text) + Val(grdAssort.Text)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Enter or F2 in the sample number runs the same load as clicking Label4.
    ''' </summary>
    Private Sub txtSampNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSampNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Label4_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Each option button turns green when checked and purple when unchecked; the next three
    ''' handlers follow the same rule.
    ''' </summary>
    Private Sub OptGarment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptGarment.CheckedChanged
        If OptGarment.Checked = True Then
            OptGarment.ForeColor = Color.Green
        Else
            OptGarment.ForeColor = Color.Purple
        End If
    End Sub

    Private Sub OptFabric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptFabric.CheckedChanged
        If OptFabric.Checked = True Then
            OptFabric.ForeColor = Color.Green
        Else
            OptFabric.ForeColor = Color.Purple
        End If
    End Sub

    Private Sub OptBoth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptBoth.CheckedChanged
        If OptBoth.Checked = True Then
            OptBoth.ForeColor = Color.Green
        Else
            OptBoth.ForeColor = Color.Purple
        End If
    End Sub

    Private Sub OptOthers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptOthers.CheckedChanged
        If OptOthers.Checked = True Then
            OptOthers.ForeColor = Color.Green
        Else
            OptOthers.ForeColor = Color.Purple
        End If
    End Sub

    ''' <summary>
    ''' Applies the same green/purple rule to chkEntryFinished.
    ''' </summary>
    Private Sub chkEntryFinished_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs)
        If chkEntryFinished.Checked = True Then
            chkEntryFinished.ForeColor = Color.Green
        Else
            chkEntryFinished.ForeColor = Color.Purple
        End If

    End Sub

    ''' <summary>
    ''' Text boxes get the highlight colour on focus and go back to white when they lose it. Leaving
    ''' the company, buyer, country or description box also calls DisposeError before the colour is
    ''' reset.
    ''' </summary>
    Private Sub txtCompany_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        ' ColorTranslator.FromOle converts the OLE colour integer built by RGB into a .NET Color.
        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        DisposeError()
        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.GotFocus
        txtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.LostFocus
        DisposeError()
        txtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtCountry_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCountry.GotFocus
        txtCountry.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtCountry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCountry.LostFocus
        DisposeError()
        txtCountry.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtGarDesc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGarDesc.GotFocus
        txtGarDesc.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtGarDesc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGarDesc.LostFocus
        DisposeError()
        txtGarDesc.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtSampNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSampNo.GotFocus
        ' The sample number is highlighted only outside "New" mode.
        If Not OpType = "New" Then
            txtSampNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
        End If
    End Sub

    Private Sub txtSampNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSampNo.LostFocus
        txtSampNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtRepSampNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txtRepSampNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))

    End Sub

    Private Sub txtRepSampNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txtRepSampNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))

    End Sub

    Private Sub txtIpoNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpoNo.TextChanged

    End Sub

    Private Sub txtIpoNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpoNo.GotFocus
        txtIpoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))

    End Sub

    Private Sub txtIpoNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpoNo.LostFocus
        txtIpoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' Only in "New" mode: Enter or F2 calls Retrieve(1) and then ToolbarWhenAdd, the same pair
    ''' lblRep_Click runs.
    ''' </summary>
    Private Sub txtRepSampNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If OpType = "New" Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
                Retrieve(1)
                ToolbarWhenAdd(tbrGeneral)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to txtWashDesc only when it is editable; otherwise focus stays where it is.
    ''' </summary>
    Private Sub txtPatternUse_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPatternUse.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtWashDesc.ReadOnly = False Then
                txtWashDesc.Focus()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub txtPurpose_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPurpose.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtWashDesc.ReadOnly = False Then
                txtWashDesc.Focus()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to txtSpecialInst under the same editable check.
    ''' </summary>
    Private Sub txtWashDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWashDesc.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtSpecialInst.ReadOnly = False Then
                txtSpecialInst.Focus()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' CheckNumber receives the current text, 0, the key event and the caret position. Its result
    ''' becomes e.Handled, so a True return drops the typed character.
    ''' </summary>
    Private Sub txtIpoNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIpoNo.KeyPress
        e.Handled = CheckNumber(txtIpoNo.Text, 0, e, txtIpoNo.SelectionStart)

    End Sub


    Private Sub txtSampNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSampNo.KeyPress
        e.Handled = CheckNumber(txtSampNo.Text, 0, e, txtSampNo.SelectionStart)

    End Sub

    Private Sub txtRepSampNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = CheckNumber(txtRepSampNo.Text, 0, e, txtRepSampNo.SelectionStart)

    End Sub

    ''' <summary>
    ''' When checked, hides the IPO number and order date fields and shows lblRep and txtRepSampNo.
    ''' When unchecked, it hides only lblRep and txtRepSampNo; the IPO and date fields are not shown
    ''' again by this handler. The colour change is applied to OptGeneral.
    ''' </summary>
    Private Sub OptRepSamp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptRepSamp.CheckedChanged
        If OptRepSamp.Checked = True Then
            lblIpoNo.Visible = False
            txtIpoNo.Visible = False
            lblDate.Visible = False
            txtOrderDT.Visible = False
            lblRep.Visible = True
            txtRepSampNo.Visible = True
            OptGeneral.ForeColor = Color.Green
        Else
            lblRep.Visible = False
            txtRepSampNo.Visible = False
            OptGeneral.ForeColor = Color.Purple
        End If

    End Sub

    ''' <summary>
    ''' Tag holds the chosen company's id. A non-zero id makes the click clear both the text and the
    ''' Tag; a zero or blank Tag (Val("") is 0) opens CompanyHelp instead. Successive clicks
    ''' therefore alternate between clearing and looking up.
    ''' </summary>
    Private Sub lblFabrictype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFabrictype.Click
        If Not Val(txtCompany.Tag) = 0 Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        Else
            CompanyHelp()
        End If
    End Sub

    ''' <summary>
    ''' The same clear-or-lookup toggle as for company, applied to the buyer.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Not Val(txtBuyer.Tag) = 0 Then
            txtBuyer.Text = ""
            txtBuyer.Tag = ""
        Else
            BuyerHelp()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the company and buyer labels, a click with a country already chosen does nothing
    ''' instead of clearing it.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        If Val(txtCountry.Tag) = 0 Then  'If the Country code textbox tag contains 0, then call the Country Helpscreen
            Countryhelp()
            Exit Sub
        End If
    End Sub

    Private Sub lblcountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcountry.Click
        GarmentHelp()
    End Sub

    ''' <summary>
    ''' Outside "New" mode it loads with Retrieve(0). In "New" mode it calls Retrieve(1) only when
    ''' ChkRepeat is checked, and otherwise does nothing.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        If Not OpType = "New" Then
            Retrieve(0)
        ElseIf ChkRepeat.Checked Then
            Retrieve(1)

        End If
    End Sub

    Private Sub lblRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRep.Click
        If OpType = "New" Then
            Retrieve(1)
            ToolbarWhenAdd(tbrGeneral)
        End If
    End Sub

    ''' <summary>
    ''' After the IPO lookup, focus moves straight to the sample type combo.
    ''' </summary>
    Private Sub lblIpoNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIpoNo.Click
        IpoNoHelp()
        cboSampleType.Focus()
    End Sub

    Private Sub OptKnitted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptKnitted.CheckedChanged

    End Sub

    Private Sub OptWoven_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptWoven.CheckedChanged

    End Sub

    ''' <summary>
    ''' Enables KnittedFrame and replaces the sample type list with five fixed entries.
    ''' frmSample_Activated reloads the list from the database on every activation, so these entries
    ''' can be replaced again later.
    ''' </summary>
    Private Sub OptKnitted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptKnitted.Click
        KnittedFrame.Enabled = True
        If txtFabType.Enabled Then txtFabType.Focus()
        cboSampleType.Items.Clear()
        cboSampleType.Items.Add("Buyer Requisition")
        cboSampleType.Items.Add("Own Development")
        cboSampleType.Items.Add("Buying from OutSide")
        cboSampleType.Items.Add("Order Sample")
        cboSampleType.Items.Add("Others")

    End Sub

    ''' <summary>
    ''' Disables KnittedFrame and leaves the sample type list as it is.
    ''' </summary>
    Private Sub OptWoven_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptWoven.Click
        KnittedFrame.Enabled = False

    End Sub

    Private Sub txtFabType_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFabType.LostFocus
        DisposeError()
    End Sub

    Private Sub txtGSM_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGSM.LostFocus
        DisposeError()
    End Sub

    Private Sub txtWgt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWgt.LostFocus
        DisposeError()
    End Sub

    ''' <summary>
    ''' MaxRows grows by one before InsertRows, so the grid has room for the new blank row at the
    ''' active position. Nothing happens while the grid is disabled.
    ''' </summary>
    Private Sub blnTrimAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blnTrimAdd.Click
        If grdTrimDetails.Enabled = False Then Exit Sub
        With grdTrimDetails
            .Row = grdTrimDetails.ActiveRow
            .MaxRows = grdTrimDetails.MaxRows + 1
            .InsertRows(grdTrimDetails.ActiveRow, 1)
            .Row = grdTrimDetails.ActiveRow
            grdTrimDetails.Focus()

        End With
    End Sub

    ''' <summary>
    ''' Skipped when the grid is disabled or empty. After Delete_Row, MaxRows shrinks by one to
    ''' match.
    ''' </summary>
    Private Sub blnTrimSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blnTrimSub.Click
        If grdTrimDetails.Enabled = False Then Exit Sub
        If grdTrimDetails.MaxRows = 0 Then Exit Sub
        With grdTrimDetails
            .Row = grdTrimDetails.ActiveRow
            Delete_Row(grdTrimDetails.ActiveRow, grdTrimDetails, 1)
            grdTrimDetails.MaxRows = grdTrimDetails.MaxRows - 1
            grdTrimDetails.Row = grdTrimDetails.ActiveRow
            grdTrimDetails.Focus()
        End With
    End Sub

    ''' <summary>
    ''' The same insert-at-active-row pattern as blnTrimAdd_Click, applied to the fabric grid.
    ''' </summary>
    Private Sub blnFabAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blnFabAdd.Click
        If grdFabDetails.Enabled = False Then Exit Sub
        With grdFabDetails
            .Row = grdFabDetails.ActiveRow
            .MaxRows = grdFabDetails.MaxRows + 1
            .InsertRows(grdFabDetails.ActiveRow, 1)
            .Row = grdFabDetails.ActiveRow
            grdFabDetails.Focus()

        End With
    End Sub

    ''' <summary>
    ''' The same guarded delete as blnTrimSub_Click, applied to the fabric grid.
    ''' </summary>
    Private Sub blnFabSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blnFabSub.Click
        If grdFabDetails.Enabled = False Then Exit Sub
        If grdFabDetails.MaxRows = 0 Then Exit Sub
        With grdFabDetails
            .Row = grdFabDetails.ActiveRow
            Delete_Row(grdFabDetails.ActiveRow, grdFabDetails, 1)
            grdFabDetails.MaxRows = grdFabDetails.MaxRows - 1
            grdFabDetails.Row = grdFabDetails.ActiveRow
            grdFabDetails.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Routes function keys to toolbar buttons by index: F1→0, F3→1, F5→5, F6→2, F8→7 and F9→4. A
    ''' synthesized ButtonClick event is passed, and only when that button is visible, so hidden
    ''' toolbar actions cannot be reached from the keyboard.
    ''' </summary>
    Private Sub frmSample_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim bb As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, bb)

        End If
        If e.KeyCode = Keys.F3 Then
            Dim bb As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, bb)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim bb As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, bb)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim bb As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, bb)
        End If
        If e.KeyCode = Keys.F8 Then
            Dim bb As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, bb)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim bb As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, bb)
        End If
    End Sub

    Private Sub grdTrimDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdTrimDetails.DblClick

    End Sub

    Private Sub grdFabDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdFabDetails.DblClick

    End Sub

    ''' <summary>
    ''' Runs on every activation, not just the first. Each time, it rereads the FinYear parameter
    ''' for the current company, reloads the sample types and puts focus back on txtSampNo.
    ''' </summary>
    Private Sub frmSample_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        finyear = gblParameterValue("FinYear", gblCompDet.CompanyId)
        LoadSample()
        txtSampNo.Focus()
    End Sub

    ''' <summary>
    ''' Sends the query through WovenService.ExecuteQuery and converts the returned XML with
    ''' GetDataSet. It then fills the combo from the first table. The list is cleared first, so
    ''' repeated activations do not duplicate entries. A failure before the inner Try leaves the
    ''' combo unchanged; a failure inside it can leave the combo cleared or partly filled.
    ''' </summary>
    Private Sub LoadSample()
        Dim Type As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim SQL As String
        Dim i As Integer
        Dim strxml As String
        Try
            SQL = " Select SampleType from tblSampleTypeMst "
            strxml = Type.ExecuteQuery(Trim(SQL)).OuterXml
            ds = GetDataSet(strxml, "")
            Try
                cboSampleType.Items.Clear()
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    cboSampleType.Items.Add(ds.Tables(0).Rows(i)("SampleType"))
                Next
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus along OrderNo, then Style, then ArtNo.
    ''' </summary>
    Private Sub txtOrderNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOrderNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtStyle.Focus()
        End If
    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtArtNo.Focus()
        End If

    End Sub

    Private Sub txtArtNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArtNo.KeyDown

    End Sub

    ''' <summary>
    ''' Enter (key code 13) or F2 opens the process lookup. Every key is then passed to
    ''' frmSample_KeyDown, so the function-key toolbar shortcuts also work inside this grid.
    ''' </summary>
    Private Sub grdProcessDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdProcessDetails.KeyDownEvent
        If e.keyCode = 13 Or e.keyCode = Keys.F2 Then
            ProcessHelp()
        End If
        Dim B As KeyEventArgs = New KeyEventArgs(e.keyCode)
        frmSample_KeyDown(sender, B)
    End Sub
    ''' <summary>
    ''' Works only in column 1, and only when the active cell has no process id in its CellTag. Once
    ''' a process is chosen, the lookup will not reopen until the text is emptied;
    ''' grdProcessDetails_KeyUpEvent then clears the tag. The lookup gets the current text, the
    ''' already-chosen ids from GetProcessId and an extra condition. On success it writes the
    ''' process name into the cell and the id into its CellTag.
    ''' </summary>
    Sub ProcessHelp()
        Dim Sql, strProcessId As String
        With grdProcessDetails
            Select Case .ActiveCol
                Case 1
                    Dim clsSearch As New clsGblSearch
                    Dim ProdProcess As New clsGblSearch.ProdProcessType
                    .Row = .ActiveRow
                    .Col = 1
                    If Val(.CellTag) <> 0 Then
                        Exit Sub
                    End If
                    ' The extra condition is passed to ProdProcessHelp as a fragment beginning
                    ' with " and".
                    Sql &= " and ProdPurchase='Y'"
                    ProdProcess = clsSearch.ProdProcessHelp(Trim(.Text), GetProcessId(), Sql, "")
                    If ProdProcess.Ret = True Then
                        .Row = .ActiveRow
                        .Col = 1
                        .Text = Trim(ProdProcess.ProdName)
                        .CellTag = Val(ProdProcess.ProdProcessId)
                    End If
                    clsSearch = Nothing
                    ProdProcess = Nothing
            End Select

        End With
    End Sub
    ''' <summary>
    ''' Joins the non-zero CellTag ids in column 1 of every row with commas and drops the trailing
    ''' comma; tags 4, blank and 9 give "4,9". When no row has an id, the uninitialised String is
    ''' returned, which is Nothing.
    ''' </summary>
    Private Function GetProcessId() As String
        Dim strProcessId, Value As String
        With grdProcessDetails

            For cnt As Integer = 1 To .MaxRows
                .Row = cnt
                .Col = 1
                If Val(.CellTag) <> 0 Then
                    Value = Value & Val(.CellTag) & ","
                End If
            Next
            If Not Trim(Value) = "" Then
                strProcessId = Microsoft.VisualBasic.Left(Trim(Value), Len(Value) - 1)
            End If
            GetProcessId = strProcessId
        End With
    End Function

    Private Sub grdProcessDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdProcessDetails.DblClick
        ProcessHelp()
    End Sub

    ''' <summary>
    ''' Appends a row at the end, unlike the trim and fabric add buttons, which insert at the active
    ''' row.
    ''' </summary>
    Private Sub btnProcessAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessAdd.Click
        grdProcessDetails.MaxRows = grdProcessDetails.MaxRows + 1
    End Sub


    ''' <summary>
    ''' Skipped on an empty grid; otherwise the active row is deleted and MaxRows shrinks by one.
    ''' </summary>
    Private Sub btnProcessSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessSub.Click
        If grdProcessDetails.MaxRows = 0 Then Exit Sub
        Delete_Row(grdProcessDetails.ActiveRow, grdProcessDetails, 1)
        grdProcessDetails.MaxRows = grdProcessDetails.MaxRows - 1
    End Sub

    ''' <summary>
    ''' Enter moves focus along FabType, then GSM, then Wgt.
    ''' </summary>
    Private Sub txtFabType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabType.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtGSM.Focus()
        End If
    End Sub

    Private Sub txtGSM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGSM.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtWgt.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the process id once the active row's column 1 text is empty, so ProcessHelp's
    ''' non-zero-tag check lets a new lookup run for that cell.
    ''' </summary>
    Private Sub grdProcessDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdProcessDetails.KeyUpEvent
        With grdProcessDetails
            .Row = .ActiveRow
            .Col = 1
            If Len(.Text) = 0 Then .CellTag = ""
        End With
    End Sub


    Private Sub frmSample_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    Private Sub grdTrimDetails_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdTrimDetails.Advance

    End Sub


    Private Sub txtTotAssort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotAssort.TextChanged
        If OpType = "New" Then

        End If
    End Sub
End Class
