Imports System.Windows.Forms


Partial Public Class FrmUnitConversion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid column whose CellTag supplies the unit quantity that grdTrimDetails_EditChange divides
    ''' the estimated quantity by.
    ''' </summary>
    Private Const ColMesUnit As Integer = 14

    ''' <summary>
    ''' Appends exactly one grid row built from the first row of RDt, ignoring any further rows. An
    ''' empty table leaves the grid untouched. The quantity comes from TxtTotqty, not from the
    ''' table.
    ''' </summary>
    Public Sub Repeat_InsertItemsWithNoOption(ByVal RDt As DataTable)
        Dim dblEstQty As Double
        Dim ntty As Double

        If RDt.Rows.Count = 0 Then
            Exit Sub
        End If

        With grdTrimDetails
            .MaxRows += 1
            .Row = .MaxRows
            .Col = 2
            .Text = RDt.Rows(0).Item("ItemCode") 'ItemCode
            .Col = Coltrimid
            .Text = RDt.Rows(0).Item("ItemCode") 'ItemId_
            .Col = 3
            .Text = RDt.Rows(0).Item("Type")    'Type
            .CellTag = RDt.Rows(0).Item("TypeID_") 'TypeId_
            .Col = 4
            .Text = RDt.Rows(0).Item("Content") 'COntnet
            .CellTag = RDt.Rows(0).Item("ContentId_") 'COntnetId_
            .Col = 5
            .Text = RDt.Rows(0).Item("ItemDesc") 'Item DEsc
            .Col = 6
            .Text = RDt.Rows(0).Item("ItColor") 'Color
            .Col = 7
            .Text = "" 'ColSur
            .Col = 8
            .Text = RDt.Rows(0).Item("ItSize") 'size
            .Col = 9
            .Text = "" 'SecCOnSumotio
            .Col = COlItStyle
            .Text = RDt.Rows(0).Item("ItStyle") 'ItStyle
            .Col = ColCons
            .Text = RDt.Rows(0).Item("Cons") 'cons
            .Col = ColQty
            .Text = Val(TxtTotqty.Text) 'Qty
            .Col = ColAllow
            .Text = RDt.Rows(0).Item("Allow") 'Allow
            ' Base need is total quantity times consumption, with the consumption cut to 3
            ' decimals first. For example, 1000 × 0.02 = 20.
            ntty = Val(TxtTotqty.Text) * Format(Val(RDt.Rows(0).Item("Cons")), "#0.000")

            ' Allowance is added as a percentage of the base. For example, 20 with Allow 5 gives
            ' 20 + 1 = 21.
            ntty = Val(ntty) + (ntty * Val(RDt.Rows(0).Item("Allow"))) / 100
            ' With a positive Divide, the estimate is the packs needed, rounded up whenever the
            ' quotient at 2 decimals exceeds the whole number. For example, 21 / 4 = 5.25 rounds
            ' to 5, and 5 < 5.25 gives 6. Because the check uses 2 decimals, 5.004 stays 5.
            If Val(RDt.Rows(0).Item("Divide")) > 0 Then
                dblEstQty = Math.Round(ntty / Val(RDt.Rows(0).Item("Divide")), 0)
                If dblEstQty < Math.Round(ntty / Val(RDt.Rows(0).Item("Divide")), 2) Then dblEstQty += 1
                .Col = ColDivide
                .Text = Val(RDt.Rows(0).Item("Divide"))
            Else
                ' Without a divisor, the need itself is rounded up to a whole unit. For example,
                ' 21.3 gives 21, and 21 < 21.3 gives 22. The raw Divide value is still written to
                ' the grid.
                If Math.Round(ntty, 0) < Val(ntty) Then ntty = Math.Round(ntty, 0) + 1 Else ntty = Math.Round(ntty)
                dblEstQty = Val(ntty)
                .Col = ColDivide
                .Text = RDt.Rows(0).Item("Divide") 'Divide
            End If


            .Col = ColEstQty
            .Text = Val(dblEstQty) 'EstQty

            .Col = COlSOurce
            .Text = RDt.Rows(0).Item("Source")
            .Col = ColTspno
            ' New rows start with Tspno 0.
            .Text = 0 'Tspno
            .Col = ColNomVendor
            .Text = RDt.Rows(0).Item("VendorName") 'Vendor
            .CellTag = RDt.Rows(0).Item("Vendorid_") 'Vendor_Id
            .Col = ColUnit
            .Text = RDt.Rows(0).Item("Unit")     'unit
            .Col = ColType
            .Text = RDt.Rows(0).Item("type1")
            .Col = ColInsertid
            .Text = RDt.Rows(0).Item("InsertId") 'InsertId
        End With
    End Sub


    ''' <summary>
    ''' Returns the trimmed ShCode of the first matching buyer, or an empty string when the query
    ''' returns no table or no row. Val keeps the id numeric inside the SQL text.
    ''' </summary>
    Public Function BuyerShortCode(ByVal lngBuyerid As Long) As String
        Dim strcode As String = "", sql As String
        Dim objDs As Object = New DataSet

        sql = "Select ShCode from tblbuyerMst where BuyerId=" & Val(lngBuyerid)
        objDs = ExecuateQuery(sql)

        If objDs.tables.count <> 0 Then
            If objDs.tables(0).rows.count <> 0 Then
                strcode = Trim(objDs.tables(0).rows(0).item("ShCode"))
            End If
        Else
            strcode = ""
        End If
        Return strcode
    End Function

    Private Sub lblCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCompany.LinkClicked

    End Sub



    ''' <summary>
    ''' Emptying the box clears the chosen repeat order, which lets TxtRepeatno_KeyDown open its
    ''' lookup again.
    ''' </summary>
    Private Sub TxtRepeatno_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRepeatno.KeyUp
        If Len(TxtRepeatno.Text) = 0 Then
            TxtRepeatno.Tag = ""
        End If
    End Sub

    Private Sub ChkProcess_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkProcess.CheckedChanged
        If ChkProcess.Checked = True Then
            TxtProcess.Enabled = True
        Else
            TxtProcess.Text = ""
            TxtProcess.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Repeats the CheckedChanged logic. Both handlers only set the same end state, so running both
    ''' on one change is harmless.
    ''' </summary>
    Private Sub ChkProcess_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkProcess.CheckStateChanged
        If ChkProcess.Checked = True Then
            TxtProcess.Enabled = True
        Else
            TxtProcess.Text = ""
            TxtProcess.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' True makes the four item text boxes editable. False makes them read-only and turns the
    ''' description, color, size and style grid columns into static text for every row. True does
    ''' not restore the grid cell types.
    ''' </summary>
    Public Sub MasterLock(ByVal BlnAuto As Boolean)

        txtITColor.ReadOnly = Not BlnAuto
        txtItdesc.ReadOnly = Not BlnAuto
        txtItSize.ReadOnly = Not BlnAuto
        txtItStyle.ReadOnly = Not BlnAuto


        If BlnAuto = False Then
            With grdTrimDetails
                ' Col/Col2 and Row/Row2 span the whole column from row 1 to MaxRows, so the
                ' CellType that follows applies to every existing row. Rows added later are not
                ' covered.
                .Col = 5
                .Col2 = 5
                .Row = 1
                .Row2 = .MaxRows
                .Action = 2
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText

                .Col = 6
                .Col2 = 6
                .Row = 1
                .Row2 = .MaxRows
                .Action = 2
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText

                .Col = 8
                .Col2 = 8
                .Row = 1
                .Row2 = .MaxRows
                .Action = 2
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText


                .Col = COlItStyle
                .Col2 = COlItStyle
                .Row = 1
                .Row2 = .MaxRows
                .Action = 2
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            End With
        End If

    End Sub
    ''' <summary>
    ''' Advances the search mode one step in the cycle CODE, DESC, STYLE, COLOR, SIZE, then back to
    ''' CODE. The argument is the current mode, not the new one. All labels are reset to navy first,
    ''' so only the new mode's label shows red. Unknown input falls back to CODE.
    ''' </summary>
    Public Sub SearchBysel(ByVal StrSearch As String)
        lblItSize.ForeColor = Color.Navy
        lblItStyle.ForeColor = Color.Navy
        lblItColor.ForeColor = Color.Navy
        Me.Label12.ForeColor = Color.Navy
        Me.Label10.ForeColor = Color.Navy

        Select Case UCase(StrSearch)
            Case "CODE"
                gblSearhby = "DESC"
                Me.Label12.ForeColor = Color.Red
            Case "DESC"
                gblSearhby = "STYLE"
                Me.lblItStyle.ForeColor = Color.Red
            Case "STYLE"
                gblSearhby = "COLOR"
                Me.lblItColor.ForeColor = Color.Red
            Case "COLOR"
                gblSearhby = "SIZE"
                Me.lblItSize.ForeColor = Color.Red
            Case "SIZE"
                gblSearhby = "CODE"
                Me.Label10.ForeColor = Color.Red
            Case Else
                gblSearhby = "CODE"
                Me.Label10.ForeColor = Color.Red
        End Select
    End Sub

    Private Sub txtCons_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCons.KeyPress
        ' Only digits, the dot and backspace pass. Every other key, including minus, is swallowed.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or (e.KeyChar = ".") Or (e.KeyChar = ChrW(Keys.Back)) Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as txtCons, so the allowance accepts no negative values from typing.
    ''' </summary>
    Private Sub txtAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAllow.KeyPress
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or (e.KeyChar = ".") Or (e.KeyChar = ChrW(Keys.Back)) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ChkClear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkClear.CheckedChanged

    End Sub

    ''' <summary>
    ''' A right-click clears the items, while a left-click only toggles the box.
    ''' </summary>
    Private Sub ChkClear_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChkClear.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ClearItems()
        End If
    End Sub

    Private Sub FrmTrimSpec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

    ''' <summary>
    ''' Recalculates the active row's estimated quantity when consumption, allowance or column 16
    ''' changes. The estimate is Qty × Cons × (1 + Allow/100) ÷ (unit quantity × column 16). For
    ''' example, 1000 × 0.02 with 5% gives 21, and a divisor of 4 gives 5.25. Unlike
    ''' Repeat_InsertItemsWithNoOption, the result is written unrounded.
    ''' </summary>
    Private Sub grdTrimDetails_EditChange(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdTrimDetails.EditChange
        Dim ntty, nt1, nt2, nt3, nt4, nt5 As Decimal
        With grdTrimDetails
            Select Case e.col
                Case ColCons, ColAllow, 16
                    .Row = .ActiveRow
                    .Col = ColCons
                    nt1 = Val(.Text)
                    .Col = ColQty
                    ntty = Val(.Text) * nt1
                    .Col = ColAllow
                    nt2 = Val(.Text)
                    If nt2 <> 0 Then
                        ntty = ntty + ((ntty * nt2) / 100)
                    End If
                    'Now calculate Divide 
                    .Col = 16
                    nt4 = Val(.Text)
                    .Col = ColMesUnit
                    ' A blank or zero unit-quantity tag counts as 1, so the divisor never starts
                    ' at zero.
                    If Val(.CellTag) = 0 Then
                        nt3 = 1
                    Else
                        nt3 = CDec(Val(.CellTag)) 'Unit Qty
                    End If
                    ' A zero in column 16 leaves the divisor as the unit quantity alone, instead
                    ' of zeroing it.
                    If Val(nt4) <> 0 Then nt3 = nt3 * nt4
                    .Col = ColEstQty
                    If nt3 = 0 Then
                        nt5 = ntty
                    Else
                        nt5 = ntty / nt3
                    End If

                    .Text = nt5
            End Select
        End With
    End Sub

    Private Sub FrmUnitConversion_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Sets the shared GuIdentity value to "T" whenever the form closes.
        GuIdentity = "T"
    End Sub

    ''' <summary>
    ''' Choosing "None" in a combo cell locks the cell to its right as static text. Any other choice
    ''' makes that cell editable, so the column after each combo must be its companion field.
    ''' </summary>
    Private Sub grdTrimDetails_ComboSelChange(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ComboSelChangeEvent) Handles grdTrimDetails.ComboSelChange
        With grdTrimDetails
            .Row = .ActiveRow
            .Col = .ActiveCol
            If Trim(.Text) = "None" Then
                .Col = .Col + 1
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            Else
                .Col = .Col + 1
                .CellType = FPSpread.CellTypeConstants.CellTypeEdit
            End If
        End With
    End Sub

End Class
