' Manages the trim purchase order form's entry states and its checks before saving. ClearText
' resets the header, address, payment and template fields and the grids, and Ena_Head and Ena_Det
' switch the header controls and the three grids on or off. Toolbar clicks, and function keys
' routed to the same handler, set the shared OpType to New, Edit or Delete and adjust which
' controls stay editable before Save runs. Valid_ToSave checks the header and each ticked row of
' GridTrimDetails, and Valid_ToSaveTemplate checks the template tab; each returns True only when
' all of its checks pass.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Class FormTrimPurchase
    Inherits System.Windows.Forms.Form

#Region "Form Designer Code"

#End Region

    ''' <summary>
    ''' The Tags hold the selected record ids. Setting them to an empty string makes Val(Tag) return
    ''' 0, which Valid_ToSave reads as nothing selected, so a cleared form fails validation until a
    ''' vendor and a company are picked again.
    ''' </summary>
    Private Sub ClearText()

        TextBoxVendor.Text = ""
        TextBoxVendor.Tag = ""
        TextBoxBuyer.Text = ""
        TextBoxBuyer.Tag = ""
        TextBoxCompany.Text = ""
        TextBoxCompany.Tag = ""
        TextBoxCurrency.Text = ""
        TextBoxCurrency.Tag = ""
        TextBoxItem.Text = ""
        TextBoxItem.Tag = ""
        TextBoxPONo.Text = ""
        TextBoxPONo.Tag = ""
        DateTimePickerPODate.Value = Today
        ' The default delivery date is one month ahead. DateAdd clamps to the month end, so 31
        ' January gives 28 or 29 February.
        DateTimePickerDelDate.Text = (DateAdd(DateInterval.Month, 1, Today))
        ' Index 0 needs each combo to hold at least one item, because setting SelectedIndex on an
        ' empty list raises an error.
        ComboBoxSource.SelectedIndex = 0
        ComboBoxShow.SelectedIndex = 0
        ComboBoxSourceType.SelectedIndex = 0
        ' The integer 0 is converted to the text "0".
        TextBoxTotalAmount.Text = 0

        TextBoxDeliveryAddress1.Text = ""
        TextBoxDeliveryAddress2.Text = ""
        TextBoxDeliveryAddress3.Text = ""
        TextBoxDeliveryAddress4.Text = ""

        TextBoxBank.Text = ""
        TextBoxBank.Tag = ""
        TextBoxBillAddress1.Text = ""
        TextBoxBillAddress2.Text = ""
        TextBoxBillAddress3.Text = ""
        TextBoxBillAddress4.Text = ""
        TextBoxLCTerms.Text = ""
        TextBoxPaymentTerms.Text = ""
        ComboBoxPayMode.SelectedIndex = 0

        GridMultipleOrder.MaxRows = 0
        GridTrimDetails.MaxRows = 0
        GridTrimDetails.MaxRows = 0

        TextBoxTemplate.Text = ""
        TextBoxTemplate.Tag = ""
        TextBoxSaveAsTemplate.Text = ""
        TextBoxSaveAsTemplate.Tag = ""
        GridTemplate.MaxRows = 0
        GridTemplate.MaxRows = COLPOQTY

        ' Releases the attachment data held by the form, so a new entry starts with none.
        DataAttach = Nothing

        ' The filter button stays off until the Add or Edit toolbar action turns it back on.
        ButtonApplyFilter.Enabled = False

    End Sub

    ''' <summary>
    ''' Applies one flag to all the header, address, payment, template and radio controls. Add and
    ''' Edit call this first and then disable single controls, so those later assignments must come
    ''' after this call.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)

        TextBoxVendor.Enabled = Ena
        TextBoxBuyer.Enabled = Ena
        TextBoxCompany.Enabled = Ena
        TextBoxCurrency.Enabled = Ena
        TextBoxItem.Enabled = Ena
        TextBoxPONo.Enabled = Ena
        DateTimePickerPODate.Enabled = Ena
        DateTimePickerDelDate.Enabled = Ena
        ComboBoxSource.Enabled = Ena
        ComboBoxShow.Enabled = Ena
        ComboBoxSourceType.Enabled = Ena
        LabelAttachment.Enabled = Ena

        TextBoxDeliveryAddress1.Enabled = Ena
        TextBoxDeliveryAddress2.Enabled = Ena
        TextBoxDeliveryAddress3.Enabled = Ena
        TextBoxDeliveryAddress4.Enabled = Ena

        TextBoxBank.Enabled = Ena
        TextBoxBillAddress1.Enabled = Ena
        TextBoxBillAddress2.Enabled = Ena
        TextBoxBillAddress3.Enabled = Ena
        TextBoxBillAddress4.Enabled = Ena
        TextBoxLCTerms.Enabled = Ena
        TextBoxPaymentTerms.Enabled = Ena
        ComboBoxPayMode.Enabled = Ena

        TextBoxTemplate.Enabled = Ena
        TextBoxSaveAsTemplate.Enabled = Ena

        RadioButtonOrder.Enabled = Ena
        RadioButtonGeneral.Enabled = Ena
        RatioButtonRegular.Enabled = Ena
        RatioButtonAddition.Enabled = Ena

    End Sub

    ''' <summary>
    ''' Switches the three grids together. The filter button is not part of this set.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)

        GridMultipleOrder.Enabled = Ena
        GridTrimDetails.Enabled = Ena
        GridTemplate.Enabled = Ena

    End Sub

    Private Sub FormTrimPurchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Init runs before focus is set. The Mode toolbar action also calls Init to discard
        ' changes.
        Init()
        TextBoxVendor.Focus()

    End Sub

    ''' <summary>
    ''' Each function key reuses the toolbar handler by building click arguments for a fixed button
    ''' index, and only when that button is visible. The action depends on the Tag of the button at
    ''' that index: F1 uses button 0, F2 uses 8, F3 uses 1, F5 uses 5, F6 uses 2, F7 uses 9, F8 uses
    ''' 7 and F9 uses 4.
    ''' </summary>
    Private Sub FormTrimPurchase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F1
                If tbrGeneral.Buttons(0).Visible = True Then
                    tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0)))
                End If
            Case System.Windows.Forms.Keys.F3
                If tbrGeneral.Buttons(1).Visible = True Then
                    tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1)))
                End If
            Case System.Windows.Forms.Keys.F5
                If tbrGeneral.Buttons(5).Visible = True Then
                    tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5)))
                End If
            Case System.Windows.Forms.Keys.F6
                If tbrGeneral.Buttons(2).Visible = True Then
                    tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2)))
                End If
            Case System.Windows.Forms.Keys.F8
                If tbrGeneral.Buttons(7).Visible = True Then
                    tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7)))
                End If
            Case System.Windows.Forms.Keys.F9
                If tbrGeneral.Buttons(4).Visible = True Then
                    tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4)))
                End If
            Case System.Windows.Forms.Keys.F2
                If tbrGeneral.Buttons(8).Visible = True Then
                    tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8)))
                End If
            Case System.Windows.Forms.Keys.F7
                If tbrGeneral.Buttons(9).Visible = True Then
                    tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9)))
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Dispatches on the button's Tag text, and a Tag matching none of the cases does nothing. The
    ''' OpType set here is the state that Valid_ToSave reads.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick

        Select Case e.Button.Tag

            Case "Add"

                ClearText()

                OpType = "New"

                Ena_Head(True)
                Ena_Det(True)

                ToolbarWhenAdd(tbrGeneral)

                ' The company comes from the global company details, and its Tag carries the
                ' numeric id that the company check in Valid_ToSave tests.
                TextBoxCompany.Text = Trim(gblCompDet.Company)
                TextBoxCompany.Tag = Val(gblCompDet.CompanyId)

                ' The PO number cannot be typed on a new order.
                TextBoxPONo.Enabled = False

                TextBoxVendor.Focus()

                ' The PO date stays at today's date, as set by ClearText, which keeps the New-only
                ' past-date check in Valid_ToSave satisfied.
                DateTimePickerPODate.Enabled = False

                ButtonApplyFilter.Enabled = True
                ' Currency defaults to USD, so the currency checks pass unless the user clears it.
                TextBoxCurrency.Text = "USD"

            Case "Edit"

                OpType = "Edit"

                Ena_Head(True)
                Ena_Det(True)

                ' Ena_Head has just enabled these controls. Edit now locks the vendor, company,
                ' currency, both dates and the order-type radio buttons, while the other header
                ' fields and the grids stay editable.
                TextBoxVendor.Enabled = False
                TextBoxCompany.Enabled = False
                TextBoxCurrency.Enabled = False
                DateTimePickerPODate.Enabled = False
                DateTimePickerDelDate.Enabled = False

                RadioButtonOrder.Enabled = False
                RadioButtonGeneral.Enabled = False
                RatioButtonRegular.Enabled = False
                RatioButtonAddition.Enabled = False

                ButtonApplyFilter.Enabled = True

                ' Edit uses the same toolbar state as Add.
                ToolbarWhenAdd(tbrGeneral)

            Case "Delete"

                ' OpType is set only after the user confirms. The same Save routine as the Save
                ' button then runs, so OpType is what tells a delete from a save here.
                If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub

                OpType = "Delete"
                Save()

            Case "Exit"

                Close()

            Case "Save"

                Save()

            Case "Mode"

                ' Init runs only after the user confirms that unsaved changes may be dropped.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                Init()

            Case "Print"

                If MsgBox("Do U Want To Print ? ", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                Print()

            Case "Help"

                TrimPOHelp()

        End Select

    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure, showing a message and moving
    ''' focus. Any Exit Function leaves the result at its default of False, so True comes only from
    ''' the assignment at the end.
    ''' </summary>
    Private Function Valid_ToSave() As Boolean

        Dim RowFlag As Boolean
        Dim RowFound As Boolean
        Dim PoQty, ReceiptQty As Double

        PoQty = 0 : ReceiptQty = 0

        ' Val of an empty or non-numeric Tag is 0, so an unselected vendor or company is caught
        ' here.
        If Val(TextBoxVendor.Tag) = 0 Then
            MsgBox("Please Select the Vendor", MsgBoxStyle.Critical, Text)
            TabControl1.SelectedIndex = 0
            TextBoxVendor.Focus()
            Exit Function
        ElseIf Val(TextBoxCompany.Tag) = 0 Then
            MsgBox("Please Select the Company", MsgBoxStyle.Critical, Text)
            TabControl1.SelectedIndex = 0
            TextBoxCompany.Focus()
            Exit Function
        ElseIf OpType = "New" And Len(Trim(TextBoxCurrency.Text)) = 0 Then
            MsgBox("Please Select the Currency", MsgBoxStyle.Critical, Text)
            TextBoxCurrency.Focus()
            Exit Function
        ElseIf IsDate(DateTimePickerPODate.Text) = False Then

            MsgBox("Please Enter the PO Date", MsgBoxStyle.Critical, Text)
            If DateTimePickerPODate.Enabled = True Then DateTimePickerPODate.Focus()
            ShowError(DateTimePickerPODate, "Please Enter the Receipt Date")
            Exit Function

        ElseIf IsDate(DateTimePickerDelDate.Text) = False Then

            MsgBox("Please Enter the Delivery Date", MsgBoxStyle.Critical, Text)
            If DateTimePickerDelDate.Enabled = True Then DateTimePickerDelDate.Focus()
            ShowError(DateTimePickerDelDate, "Please Enter the DC Date")
            Exit Function

        ElseIf IsDate(DateTimePickerDelDate.Text) = True AndAlso CDate(DateTimePickerPODate.Text) > CDate(DateTimePickerDelDate.Text) Then

            MsgBox("Delivery Date Should be Greater than PoDt", MsgBoxStyle.Critical, Text)
            If DateTimePickerDelDate.Enabled = True Then DateTimePickerDelDate.Focus()
            ShowError(DateTimePickerDelDate, "Dc Date Should be Less than Goods Receive Dt")
            Exit Function

        ElseIf Len(Trim(TextBoxCurrency.Text)) = 0 Then

            MsgBox("Please Select the Currency", MsgBoxStyle.Critical, Text)
            TabControl1.SelectedIndex = 0
            TextBoxCurrency.Focus()
            Exit Function

        Else

            Dim I As Integer

            ' Column 1 holds 1 on a ticked row. This loop stops at the first ticked row it finds.
            For I = 1 To GridTrimDetails.MaxRows
                GridTrimDetails.Row = I
                GridTrimDetails.Col = 1
                If Val(GridTrimDetails.Text) = 1 Then
                    RowFlag = True
                    Exit For
                End If
            Next

            ' A new order cannot be dated before today. Edit skips this check, so an older order
            ' can be saved again.
            If OpType = "New" Then
                If CDate(DateTimePickerPODate.Text) < Today Then
                    MsgBox("Past Date Should not Allow for Po. Date", MsgBoxStyle.Critical, Text)
                    DateTimePickerPODate.Focus()
                    Exit Function
                End If
            End If
            With GridTrimDetails
                ' Each ticked row must have a nonzero PO quantity and rate. Rows without 1 in
                ' column 1 are not checked at all.
                For I = 1 To .MaxRows
                    .Row = I
                    .Col = 1
                    If Val(.Text) = 1 Then

                        .Col = COLPOQTY
                        If Val(.Text) = 0 Then
                            MsgBox("Please Enter the Purchase Order Qty", MsgBoxStyle.Critical, Text)
                            .SetActiveCell(COLPOQTY, I)
                            .Focus()
                            Exit Function
                        End If

                        .Col = COLRATE
                        If Val(.Text) = 0 Then
                            MsgBox("Please Enter the Rate", MsgBoxStyle.Critical, Text)
                            TabControl1.SelectedIndex = 0
                            .SetActiveCell(COLRATE, I)
                            .Focus()
                            Exit Function
                        End If

                        .Col = 8 'Estimated Req Qty
                        PoQty = Val(.Text)
                        .Col = 9  'Rcd Qty  
                        ReceiptQty = Val(.Text)

                        .Col = COLPOQTY
                        ' The PO quantity is limited to the estimate less the quantity received.
                        ' For example, column 8 = 100 and column 9 = 30 leave 70, so a PO quantity
                        ' of 75 is rejected and 70 is accepted.
                        If PoQty - ReceiptQty < Val(.Text) Then
                            MessageBox.Show("PoQty Exceed the Estimate Qty", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            TabControl1.SelectedIndex = 0
                            .SetActiveCell(COLPOQTY, I)
                            .Focus()
                            Exit Function
                        End If

                        ' RowFound is set only after a ticked row passes all three checks.
                        RowFound = True
                    End If
                Next
            End With

            ' Reached only when no row was ticked, since any ticked row that failed a check has
            ' already exited.
            If RowFound = False Then
                MsgBox("Minimum One Row To Save ", MsgBoxStyle.Critical, Text)
                GridTrimDetails.SetActiveCell(COLPOQTY, 1)
                TabControl1.SelectedIndex = 0
                GridTrimDetails.Focus()
                Exit Function
            Else
            End If

            Valid_ToSave = True

        End If

    End Function

    ''' <summary>
    ''' Returns True with no checks.
    ''' </summary>
    Private Function Valid_ToSaveDelivery() As Boolean

        Valid_ToSaveDelivery = True

        Return Valid_ToSaveDelivery

    End Function

    ''' <summary>
    ''' The template tab needs a name and at least one ticked row. Unlike the trim-details loop,
    ''' this loop scans every row instead of stopping at the first tick.
    ''' </summary>
    Private Function Valid_ToSaveTemplate() As Boolean

        Dim RowFound As Boolean

        If Len(Trim(TextBoxTemplate.Text)) = 0 Then

            MsgBox("Enter the Template Name", MsgBoxStyle.Critical, Text)
            ' Switches to tab index 2 before focusing the template name box.
            TabControl1.SelectedIndex = 2
            TextBoxTemplate.Focus()

            Exit Function

        Else

            Dim I As Integer

            With GridTemplate
                For I = 1 To .MaxRows
                    .Row = I
                    .Col = 1

                    If Val(.Text) = 1 Then
                        RowFound = True
                    End If

                Next

                If RowFound = False Then
                    MsgBox("Minimum One Row To Save ", MsgBoxStyle.Critical, Text)
                    TabControl1.SelectedIndex = 2
                    GridTemplate.Focus()
                    Exit Function
                Else
                End If

                Valid_ToSaveTemplate = True

            End With
        End If

    End Function

End Class
