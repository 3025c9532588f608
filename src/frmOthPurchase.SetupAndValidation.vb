' Drives a purchase-order entry form. It resets and locks the screen on load, switches the terms
' fields between imported and local sourcing, and checks header and grid entries, returning False
' at the first failure. Load calls init, which clears every field through ClearText and then locks
' controls with Ena_Head and Ena_Det. Because those two share several controls, whichever runs
' last decides their state. A grid row counts as chosen when column 1 holds 1, and Valid_ToSave,
' DetailSave and Total read only those rows, using column 2 for the item, 5 for quantity, 7 for
' rate and 8 for amount.
Partial Public Class frmOthPurchase
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#Region "Global variable declaration"

#End Region

    ''' <summary>
    ''' init runs first, so the form starts cleared with only the vendor and PO number boxes open.
    ''' GetRegistry is called after that, and GuIdentity is set to "T" last.
    ''' </summary>
    Private Sub frmOthPurchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
        GetRegistry()
        GuIdentity = "T"
    End Sub
    ''' <summary>
    ''' Each function key replays a click on a fixed toolbar button by index (F2 to 0, F3 to 1, F6
    ''' to 2, F9 to 4, F5 to 5, F8 to 7, F7 to 9), but only while that button is visible, so hiding
    ''' a button also disables its shortcut. Keys other than these seven do nothing here.
    ''' </summary>
    Private Sub frmTrimGenPurchase_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0)))
        If e.KeyCode = Keys.F3 Then If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1)))
        If e.KeyCode = Keys.F5 Then If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5)))
        If e.KeyCode = Keys.F6 Then If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2)))
        If e.KeyCode = Keys.F8 Then If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7)))
        If e.KeyCode = Keys.F9 Then If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4)))
        If e.KeyCode = Keys.F7 Then If tbrGeneral.Buttons(9).Visible Then tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9)))

    End Sub

#End Region

    ''' <summary>
    ''' Only the exact texts "Imported" and "Local" change anything; any other source text leaves
    ''' every control as it was. Imported opens all shipping, port, date, bank and export fields.
    ''' Local closes the import-only fields and forces the exchange rate to "0" and the currency to
    ''' INR, while details, days and transport stay open.
    ''' </summary>
    Private Sub EnaTermsAndCond()
        If cboSource.Text = "Imported" Then
            txtShip1.Enabled = True
            txtShip2.Enabled = True
            txtPortOrigin.Enabled = True
            txtPortDest.Enabled = True
            txtPortTransit.Enabled = True
            txtDetails.Enabled = True
            txtDays.Enabled = True
            cboTransport.Enabled = True
            txtOtherInst.Enabled = True
            txtExRate.Enabled = True
            txtETA.Enabled = True
            txtETD.Enabled = True
            cboPartShip.Enabled = True
            CboTranShip.Enabled = True
            txtExQty.Enabled = True
            chkDrawBack.Enabled = True
            chkTestReport.Enabled = True
            txtBank.Enabled = True
        ElseIf cboSource.Text = "Local" Then
            txtShip1.Enabled = False
            txtShip2.Enabled = False
            txtPortOrigin.Enabled = False
            txtPortDest.Enabled = False
            txtPortTransit.Enabled = False
            txtOtherInst.Enabled = False
            txtDetails.Enabled = True
            txtDays.Enabled = True
            cboTransport.Enabled = True
            txtExRate.Enabled = False
            txtExRate.Text = Val(0)
            txtETA.Enabled = False
            txtETD.Enabled = False
            cboPartShip.Enabled = False
            CboTranShip.Enabled = False
            txtExQty.Enabled = False
            chkDrawBack.Enabled = False
            chkTestReport.Enabled = False
            txtBank.Enabled = False
            txtCurr.Text = "INR"
        End If
    End Sub

#Region "Enabling"
    ''' <summary>
    ''' Sets the header controls to one state. cboTransport is also switched by Ena_Det, so
    ''' whichever of the two runs later wins for it.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtVendor.Enabled = Ena
        txtPoNo.Enabled = Ena
        txtCurr.Enabled = Ena
        txtPoDT.Enabled = Ena
        txtDelDt.Enabled = Ena
        cboSource.Enabled = Ena
        cboPayment.Enabled = Ena
        cboTransport.Enabled = Ena
    End Sub

    ''' <summary>
    ''' Returns every field to a blank new-order state. Dates become today, source, payment and
    ''' transport get the defaults Local, Cash and Sea, and the company label takes its name and id
    ''' from gblCompDet.
    ''' </summary>
    Private Sub ClearText()
        txtExRate.Text = ""
        txtVendor.Text = ""
        txtVendor.Tag = ""
        txtPoNo.Text = ""
        txtCurr.Text = ""
        txtUnit.Text = ""
        txtPoDT.Text = Today
        txtDelDt.Text = Today
        txtTotAmt.Text = ""
        txtnetAmt.Text = ""
        txtTaxAmt.Text = ""
        txtTotamt1.Text = ""
        txtNetAmt1.Text = ""
        txtActNetAmt.Text = ""
        cboSource.Text = "Local"
        cboPayment.Text = "Cash"
        cboTransport.Text = "Sea"
        txtPortOrigin.Text = ""
        txtPortDest.Text = ""
        txtPortTransit.Text = ""
        txtShip1.Text = ""
        txtShip2.Text = ""
        txtDays.Text = ""
        txtDetails.Text = ""
        txtDetails.Tag = ""
        txtOtherInst.Text = ""
        txtRemarks.Text = ""
        txtTotAmt.Text = ""
        txtnetAmt.Text = ""
        txtETA.Text = Today
        txtETD.Text = Today
        txtBank.Text = ""
        txtBank.Tag = ""
        txtExQty.Text = ""
        cboPartShip.Text = ""
        CboTranShip.Text = ""
        txtSupp.Text = ""
        chkDrawBack.Checked = False
        chkTestReport.Checked = False
        lblCompany.Text = Trim(gblCompDet.Company)
        lblCompany.Tag = Val(gblCompDet.CompanyId)
        txtActNetAmt.Text = ""
        ' Row counts go to zero and then back up, leaving 20 detail rows and 10 tax rows.
        grdDetails.MaxRows = 0
        grdDetails.MaxRows = 20
        grdTaxDtl.MaxRows = 0
        grdTaxDtl.MaxRows = 10
        lblPrice.Text = ""
        ' txtCurr was blanked above; this later assignment leaves INR as the default currency.
        txtCurr.Text = "INR"
        txtDisAmt.Text = ""

    End Sub
#End Region

    ''' <summary>
    ''' Puts the form into its idle state: OpType is emptied, fields are cleared, toolbar button 8
    ''' is hidden and MaxCount is set to 1. Everything is locked except the vendor and PO number
    ''' boxes, and txtPoNo stays open because Ena_Det does not touch it.
    ''' </summary>
    Private Sub init()
        OpType = ""
        ClearText()
        Ena_Head(False)
        txtVendor.Enabled = True
        txtPoNo.Enabled = True
        ' Ena_Det also sets txtVendor, so the vendor box is enabled again after it.
        Ena_Det(False)
        txtVendor.Enabled = True
        tbrGeneral.Buttons(8).Visible = False
        MaxCount = 1
        txtVendor.Focus()
        ToolbarWhenLoad(tbrGeneral)
    End Sub

    ''' <summary>
    ''' Opens or locks the body of the order, including both grids. It also switches txtVendor and
    ''' cboTransport, which overlap with Ena_Head and init, so a caller that wants those left open
    ''' must set them again after this call.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)
        txtPortOrigin.Enabled = Ena
        txtPortDest.Enabled = Ena
        txtPortTransit.Enabled = Ena
        txtShip1.Enabled = Ena
        txtShip2.Enabled = Ena
        txtDays.Enabled = Ena
        txtDetails.Enabled = Ena
        txtOtherInst.Enabled = Ena
        txtVendor.Enabled = Ena
        txtRemarks.Enabled = Ena
        cboPayment.Enabled = Ena
        cboTransport.Enabled = Ena
        txtUnit.Enabled = Ena
        grdDetails.Enabled = Ena
        grdTaxDtl.Enabled = Ena
        cboPayment.Enabled = Ena
        txtETA.Enabled = Ena
        txtETD.Enabled = Ena
        cboPartShip.Enabled = Ena
        CboTranShip.Enabled = Ena
        txtExQty.Enabled = Ena
        chkDrawBack.Enabled = Ena
        chkTestReport.Enabled = Ena
        txtBank.Enabled = Ena
        lblGoods.Enabled = Ena
        txtSupp.Enabled = Ena
        btnColorAdd.Enabled = Ena
        Button1.Enabled = Ena
        cboPlus.Enabled = Ena
        chkSelectAll.Enabled = Ena
    End Sub

    ''' <summary>
    ''' Scans every grid row, chosen or not, and refuses at the first row whose quantity cell
    ''' (column 5) carries a non-zero CellTag, which the message treats as quantity already
    ''' received. An empty grid passes.
    ''' </summary>
    Private Function Valid_ToDelete() As Boolean
        Dim Row As Integer
        With grdDetails
            For Row = 1 To .MaxRows
                .Row = Row
                .Col = 5
                If Val(.CellTag) <> 0 Then
                    MsgBox("Purchase Order can't Deleted, Qty already Received", MsgBoxStyle.Critical, Me.Text)
                    Return False
                End If
            Next Row
        End With
        Return True
    End Function

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure. Each Exit Function returns the
    ''' Boolean default False, so only reaching the end gives True. Most header failures both show a
    ''' message box and pass the text to ShowError for the offending control.
    ''' </summary>
    Private Function Valid_ToSave() As Boolean
        Dim Row As Integer
        Dim ErrStr As String
#Region "Header Validations"
        If Val(lblCompany.Tag) = 0 Then
            MsgBox("Please Select the company", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If
        If Val(txtVendor.Tag) = 0 Then
            MsgBox("Please Select the Vendor ", MsgBoxStyle.Critical, Me.Text)
            If txtVendor.Enabled Then txtVendor.Focus()
            ErrStr = "Please Select the Vendor"
            ShowError(txtVendor, ErrStr)
            Exit Function
        End If

        If Not (IsDate(txtPoDT.Text)) Then
            MsgBox("Please Enter the PO Date", MsgBoxStyle.Critical, Me.Text)
            If txtPoDT.Enabled Then txtPoDT.Focus()
            ErrStr = "Please Enter the Receipt Date"
            ShowError(txtPoDT, ErrStr)
            Exit Function
        End If

        ' Today has no time part, so a PO date of today passes and only later dates fail.
        If IsDate(txtPoDT.Text) Then
            If Today < CDate(txtPoDT.Text) Then
                MsgBox("Future Date Not been Allowed", MsgBoxStyle.Critical, Me.Text)
                If txtPoDT.Enabled Then txtPoDT.Focus()
                ErrStr = "Future Date Not been Allowed"
                ShowError(txtPoDT, ErrStr)

                Exit Function
            End If
        End If


        If Not (IsDate(txtDelDt.Text)) Then
            MsgBox("Please Enter the DC Date", MsgBoxStyle.Critical, Me.Text)
            If txtDelDt.Enabled Then txtDelDt.Focus()
            ErrStr = "Please Enter the DC Date"
            ShowError(txtDelDt, ErrStr)
            Exit Function
        End If

        If IsDate(txtDelDt.Text) Then
            ' Equal dates pass; only a PO date after the delivery date fails. For example, a PO
            ' dated the 12th with delivery on the 10th of the same month is refused.
            If CDate(txtPoDT.Text) > CDate(txtDelDt.Text) Then
                MsgBox("Purchase Order Dt. Should be Less than Delivery Date", MsgBoxStyle.Critical, Me.Text)
                If txtDelDt.Enabled Then txtDelDt.Focus()
                ErrStr = "Purchase Order Dt. Should be Less than Delivery Date"
                ShowError(txtDelDt, ErrStr)

                Exit Function
            End If
        End If

        ' Users whose name contains "administrator" in any letter case skip this check. For other
        ' users in Edit mode, txtPoDT.Tag is compared as the stored PO date. With the Tag on the
        ' 10th and the new text on the 8th, DateDiff gives -2 and the save is refused, while
        ' moving the date later is allowed.
        If InStr(LCase(gblUserName), "administrator") = 0 Then
            If OpType = "Edit" Then
                TabControl1.SelectedIndex = 0
                If DateDiff(DateInterval.Day, CDate(txtPoDT.Tag), CDate(txtPoDT.Text)) < 0 Then
                    MsgBox(" PO. Date Cannot be Change backward," _
                            & vbCrLf & vbCrLf _
                            & " PoDt is          : " & Trim(txtPoDT.Tag) & vbCrLf & vbCrLf _
                            & " Now Changed has  : " & Trim(txtPoDT.Text), MsgBoxStyle.Critical, "Po Date Validation")
                    txtPoDT.Focus()
                    Exit Function
                End If

            End If
        End If

        If Val(txtUnit.Tag) = 0 Then
            MsgBox("Please Select the Goods Deliver", MsgBoxStyle.Critical, Me.Text)
            If txtUnit.Enabled Then txtUnit.Focus()
            ErrStr = "Please Select the Goods Deliver"
            ShowError(txtUnit, ErrStr)
            Exit Function
        End If
#End Region

        ' Only rows with 1 in column 1 are checked, and a row fails on a zero rate, item or
        ' quantity, tested in that order. If no row is chosen at all, this still returns True;
        ' DetailSave reports that case.
        With grdDetails
            For Row = 1 To .MaxRows
                .Row = Row
                .Col = 1
                If Val(.Text) = 1 Then

                    .Col = 7
                    If Val(.Text) = 0 Then
                        MsgBox("Please Enter the Rate", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(7, Row)
                        .Focus()
                        Exit Function
                    End If

                    .Col = 2
                    If Val(.Text) = 0 Then
                        MsgBox("Please select the Item Description  ", MsgBoxStyle.Critical, Me.Text)
                        ' The item test reads column 2 but places the cursor on column 3.
                        .SetActiveCell(3, Row)
                        .Focus()
                        Exit Function
                    End If

                    .Col = 5
                    If Val(.Text) = 0 Then
                        MsgBox("Please Enter the Purchase Order Qty", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(5, Row)
                        .Focus()
                        Exit Function
                    End If

                End If

            Next Row
            Return True
        End With
    End Function

    ''' <summary>
    ''' Walks down to the first chosen row only, checks that its amount in column 8 is non-zero, and
    ''' then stops, so later chosen rows are not checked. For example, with row 1 unchosen and row 2
    ''' chosen at amount 500, FndRec ends True at row 2 and row 3 is never read. With no chosen row
    ''' it shows a message and returns False; a zero amount also returns False through Exit
    ''' Function.
    ''' </summary>
    Private Function DetailSave() As Boolean
        Dim intRecs As Integer
        Dim FndRec As Boolean
        With grdDetails
            For intRecs = 1 To .MaxRows
                .Row = intRecs
                .Col = 1
                If Val(.Text) = 1 Then
                    FndRec = True
                    .Row = intRecs

                    .Col = 8
                    If Val(.Text) = 0 Then
                        MsgBox("Please Check the Amount", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(8, intRecs)
                        .Focus()
                        Exit Function
                    End If
                    Exit For
                Else
                    ' FndRec is cleared on each unchosen row before a match is found, and Exit For
                    ' keeps it True once one is found.
                    FndRec = False
                End If
            Next
        End With
        If FndRec = True Then
            DetailSave = True
        Else
            MsgBox("Please Select Atleast One Detail to Save", MsgBoxStyle.Critical, Me.Text)
            DetailSave = False
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Recomputes the amount of each chosen row as quantity times rate; for example, quantity 12 at
    ''' rate 2.5 writes 30 to column 8. Unchosen rows keep whatever amount they had, and CalcTotal
    ''' is called once after the loop.
    ''' </summary>
    Private Sub Total()
        Dim Row As Integer
        Dim Qty As Double
        Dim rate As Double
        With grdDetails
            For Row = 1 To .MaxRows
                .Row = Row
                .Col = 1
                If Val(.Text) = 1 Then

                    .Row = Row
                    .Col = 7
                    rate = Val(.Text)

                    .Row = Row
                    .Col = 5
                    Qty = Val(.Text)

                    .Col = 8
                    .Text = Val(Qty) * Val(rate)

                End If
            Next Row
            CalcTotal()

        End With
    End Sub

End Class
