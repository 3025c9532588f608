' Runs the letter-of-credit request form's toolbar modes, clears and enables its fields, and moves
' the cursor between entry fields by keyboard. The toolbar handler sets the shared OpType string
' ("New", "Edit", "Delete" or empty), and other handlers read it: it blocks the request-number
' lookup while adding and decides where focus lands after a factory is picked. Lookup fields keep
' the chosen record's id in their Tag, where 0 means nothing is chosen. Blanking a field's text
' from the keyboard resets its Tag, and the three lookup helpers here only open a search while
' that Tag is still 0. Label clicks call the F2 key handlers, so a click and a keypress open the
' same lookup.
#Region " Imports "
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
#End Region
Partial Public Class FormLCRequest
    Inherits System.Windows.Forms.Form

#Region " Methods and Functions ..."

#Region "Initialisation..."

    ''' <summary>
    ''' Returns the form to its idle state: OpType is emptied and the fields are cleared. The
    ''' factory and buyer boxes are enabled again because Edit disables them, and the tab stops that
    ''' Add removes from the request number and date are restored.
    ''' </summary>
    Public Function Init()
        OpType = ""
        ToolbarWhenLoad(tbrGeneral)
        ClearControls()
        TextBoxFactory.Enabled = True
        TextBoxBuyer.Enabled = True
        DateTimePickerLCReqDate.TabStop = True
        TextBoxLCReqNo.TabStop = True
        LabelCaption.Visible = False
    End Function


#End Region

    ''Clears Controls
    Private Sub ClearControls()
        TextBoxFactory.Text = ""
        ' The factory Tag is reset to an empty string while the other lookup tags get 0. Val of
        ' either gives 0, so the Tag checks in FactoryHelp and the Print case treat both as unset.
        TextBoxFactory.Tag = "" ''for Getmax or updation 
        TextBoxCurrency.Text = ""
        TextBoxAttenPerson.Text = ""
        TextBoxLCValue.Text = ""
        TextBoxFactoryBank.Text = ""
        TextBoxFactoryAmountTotal.Text = ""
        TextBoxFactoryBank.Tag = 0
        TextBoxPayMents.Text = ""
        DateTimePickerShipmentDate.Value = Today
        TextBoxLCReqNo.Text = ""
        TextBoxLCReqNo.Tag = 0
        DateTimePickerLCReqDate.Value = Today

        TextBoxPresentPeriod.Text = ""

        TextBoxtGoodsDesc.Text = ""
        TextBoxLCReqNo.ReadOnly = False
        TextBoxLCReqNo.BackColor = Color.White
        TextBoxSupplier.Text = ""
        TextBoxSupplier.Tag = 0
        TabControlLcRequest.SelectedIndex = 0
        RichTextBoxSubject.Text = ""

        RichTextBoxHeader.Text = ""
        RichTextBoxFooter.Text = ""
        ' Setting MaxRows to 0 first drops every existing grid row, so no earlier line data
        ' survives; the grid is then regrown to COLMODEOFSHIPMENT blank rows.
        GridLCRequest.MaxRows = 0
        GridLCRequest.MaxRows = COLMODEOFSHIPMENT

        ''Buyer Tab
        TextBoxTotalBuyerAmount.Text = ""
        TextBoxTotalOrderQuantity.Text = ""
        TextBoxLCValue.Text = ""
        TextBoxBuyer.Text = ""
        TextBoxLCValue.Tag = ""
        TextBoxBuyer.Tag = 0
        TextBoxFactory.Focus()
        TextBoxLCReqNo.Tag = 0
        ' Currency is filled with USD after the clearing above, so a reset form shows USD until
        ' the user changes it.
        TextBoxCurrency.Text = "USD"
    End Sub

    ''Enables Disables Controls

    Private Sub EnaDis(ByVal Ena As Boolean)
        ' Turns the main entry controls on or off together; Add and Edit both call it with True
        ' before adjusting single controls.
        TextBoxFactory.Enabled = Ena
        TextBoxBuyer.Enabled = Ena
        TextBoxCurrency.Enabled = Ena
        TextBoxAttenPerson.Enabled = Ena
        TextBoxLCValue.Enabled = Ena
        TextBoxFactoryBank.Enabled = Ena
        TextBoxPayMents.Enabled = Ena
        DateTimePickerShipmentDate.Enabled = Ena
        TextBoxLCReqNo.Enabled = Ena
        TextBoxPresentPeriod.Enabled = Ena
        TextBoxSupplier.Enabled = Ena
        RichTextBoxSubject.Enabled = Ena
        RichTextBoxHeader.Enabled = Ena
        RichTextBoxFooter.Enabled = Ena
        GridLCRequest.Enabled = Ena
    End Sub

#Region "Toolbar Click"

    ''Click events of Toolbar buttons
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick

        ' Any exception raised by the mode routines is shown in a message box instead of leaving
        ' the click handler unhandled.
        Try
            ' The case is chosen by the button's Tag string; a button whose Tag matches no case
            ' does nothing.
            Select Case e.Button.Tag
                Case "Add"

                    ' Init runs first, so the fields are cleared and OpType is emptied before it
                    ' is set to "New".
                    Init()
                    OpType = "New"
                    ToolbarWhenAdd(tbrGeneral)
                    EnaDis(True)
                    ' While adding, the request number cannot be typed into or reached by Tab, and
                    ' the Linen colour marks it as locked.
                    TextBoxLCReqNo.ReadOnly = True
                    TextBoxLCReqNo.TabStop = False
                    DateTimePickerLCReqDate.TabStop = False
                    TextBoxLCReqNo.BackColor = Color.Linen
                Case "Edit"
                    OpType = "Edit"
                    GenrForTblr(e, tbrGeneral, Me)
                    EnaDis(True)
                    TextBoxLCReqNo.ReadOnly = False
                    DateTimePickerLCReqDate.TabStop = True
                    TextBoxLCReqNo.TabStop = True
                    TextBoxLCReqNo.BackColor = Color.White
                    ' The factory and buyer boxes are disabled after EnaDis(True) has enabled
                    ' them, so in Edit mode the record's parties stay fixed; reversing the two
                    ' steps would leave them editable.
                    TextBoxFactory.Enabled = False
                    TextBoxBuyer.Enabled = False


                Case "Delete"
                    ' Answering No leaves OpType and the form unchanged.
                    If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    OpType = "Delete"
                    ' Delete reuses the same Save routine as the Save button; only the OpType
                    ' value set just before tells the two actions apart.
                    Save()

                Case "Exit"
                    Me.Close()

                Case "Help"
                    LCRequestHelp()

                Case "Mode"
                    If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If

                    ' Only after the user agrees to discard changes does the toolbar routine run,
                    ' followed by Init, which clears the fields and empties OpType.
                    GenrForTblr(e, tbrGeneral, Me)
                    Init()

                Case "Save"
                    Save()

                Case "Print"


                    ' A Tag of 0 means no request is loaded; both ClearControls and blanking the
                    ' number in its KeyUp handler put it there.
                    If Val(TextBoxLCReqNo.Tag) = 0 Then
                        MsgBox("Select LCRequest No ", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                    If MsgBox("Do U Want print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    ' The Tag is converted to a Long and passed as the request id to the Crystal
                    ' print routine.
                    LCRequestOrderCrystalPrint(CLng(Val(TextBoxLCReqNo.Tag)))

                    Me.Cursor = Cursors.Default

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub
#End Region
#Region "Check Version"
    ''' <summary>
    ''' Runs a query through the web service for this header id with LCEntryStatus 'Y', parses the
    ''' returned XML into a DataSet, and returns True when that DataSet has no tables and False when
    ''' it has at least one.
    ''' </summary>
    Private Function CheckRefference_TO_Delete(ByVal lngLCReuestID As Long) As Boolean
        Dim dsLCReq As New DataSet
        Dim strQuery As String
        Dim objService As New WovenServ.WovenService
        strQuery = " select * from tblLCRequestHdr Where LCEntryStatus ='Y' And LCRequestID=" & lngLCReuestID

        Dim strDataSetRef As String
        strDataSetRef = objService.ExecuteQuery(strQuery).OuterXml
        dsLCReq = GetDataSet(strDataSetRef, "")
        If dsLCReq.Tables.Count = 0 Then
            Return True
        Else : Return False
        End If
    End Function
#End Region
#Region "Add Delete Row"
    'To add a Row in ActiveSheet or insert a Row at specified Location . To Delete a Row
    Private Sub Add_Delete_Row(ByVal grdName As AxFPUSpreadADO.AxfpSpread, _
              ByVal AddRow As Boolean)

        ' Adding raises MaxRows before InsertRows so the grid has room for the new blank row below
        ' the active one. For example, with active row 3 and MaxRows 10, MaxRows becomes 11, the
        ' row is inserted at 4, and the cursor moves to cell (1,4).
        With grdName
            If AddRow Then
                .MaxRows = .MaxRows + 1
                .InsertRows(.ActiveRow + 1, 1)
                .SetActiveCell(1, .ActiveRow + 1)
                .Focus()
            Else

                ' For a delete, column 1 of the active row is read; a value like " Closed " trims
                ' and lowercases to "closed", so that row is kept and a message is shown instead.
                .Row = .ActiveRow
                .Col = 1
                If LCase(Trim(.Text)) <> "closed" Then
                    .DeleteRows(.ActiveRow, 1)
                    .MaxRows = .MaxRows - 1
                    .SetActiveCell(1, .ActiveRow)
                    .Focus()
                Else
                    MessageBox.Show("       Factory LC Raised, Cann't Delete This Record " & vbCrLf & vbCrLf & _
                                "                            But " & vbCrLf & vbCrLf & _
                                "You Can Do Amendment Both    FactoryFOB & BuyerFOB", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End With
        ' Both totals are recalculated on every path, including when a delete is refused.
        CalculateBuyerTotal()
        CalculateFactoryTotal()
    End Sub

#End Region


#Region "TextBox  KeyUp Events"

    Private Sub TextBoxFactory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyUp
        ' Clearing the factory text resets its Tag to 0 so FactoryHelp will search again. It also
        ' rebuilds the grid with blank rows, so lines loaded for the old factory do not stay.
        If Trim(TextBoxFactory.Text).Length = 0 Then
            TextBoxFactory.Tag = 0
            GridLCRequest.MaxRows = 0
            GridLCRequest.MaxRows = COLMODEOFSHIPMENT
        End If

    End Sub

    Private Sub TextBoxFactoryBank_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactoryBank.KeyUp
        ' The same rule applies to each lookup box: blank text sets the Tag to 0, which lets its
        ' Tag check allow a new search.
        If Trim(TextBoxFactoryBank.Text).Length = 0 Then
            TextBoxFactoryBank.Tag = 0
        End If
    End Sub
    Private Sub TextBoxLCReqNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxLCReqNo.KeyUp
        If Trim(TextBoxLCReqNo.Text).Length = 0 Then
            TextBoxLCReqNo.Tag = 0
        End If
    End Sub
    Private Sub TextBoxSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyUp
        If Trim(TextBoxSupplier.Text).Length = 0 Then
            TextBoxSupplier.Tag = 0
        End If
    End Sub
    Private Sub TextBoxCurrency_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCurrency.KeyUp
        If Trim(TextBoxCurrency.Text).Length = 0 Then
            TextBoxCurrency.Tag = 0
        End If
    End Sub

#End Region

#Region "TextBox KEyDown"

    ''' <summary>
    ''' Enter or F2 opens the factory lookup. FactoryHelp exits at once when a factory is already
    ''' chosen, so pressing Enter on a filled box does not reopen it.
    ''' </summary>
    Private Sub TextBoxFactory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            FactoryHelp()
        End If
    End Sub


    Private Sub TextBoxLCReqNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                        Handles TextBoxLCReqNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            DateTimePickerLCReqDate.Focus()
        ElseIf e.KeyCode = Keys.F2 Then
            ' The request lookup is blocked while adding, because the number box is locked in that
            ' mode.
            If OpType = "New" Then Exit Sub

            LCRequestHelp()
        End If

    End Sub
    ''' <summary>
    ''' Enter moves the cursor in a fixed order: request date to attention person to payments, and
    ''' LC value to factory bank.
    ''' </summary>
    Private Sub DateTimePickerLCReqDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePickerLCReqDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBoxAttenPerson.Focus()
        End If
    End Sub
    Private Sub TextBoxAttenPerson_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxAttenPerson.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBoxPayMents.Focus()
        End If
    End Sub
    Private Sub TextBoxLCValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxLCValue.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBoxFactoryBank.Focus()
        End If
    End Sub
    Private Sub TextBoxFactoryBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactoryBank.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            FactoryBankHelp()
        End If
    End Sub
    Private Sub TextBoxSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            BuyerBankHelp()
        End If
    End Sub
    Private Sub DateTimePickerShipmentDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePickerShipmentDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBoxCurrency.Focus()
        End If
    End Sub
    Private Sub TextBoxCurrency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCurrency.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CurrencyHelp()
        End If
    End Sub
    ''' <summary>
    ''' Enter switches to the first tab and puts the cursor in the grid's first cell, (1,1).
    ''' </summary>
    Private Sub TextBoxPresentPeriod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxPresentPeriod.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabControlLcRequest.SelectedIndex = 0
            GridLCRequest.SetActiveCell(1, 1)
            GridLCRequest.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter and F2 are tested in separate If blocks: Enter goes to the subject on the second tab,
    ''' and F2 opens the goods lookup.
    ''' </summary>
    Private Sub TextBoxtGoodsDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxtGoodsDesc.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabControlLcRequest.SelectedIndex = 1
            RichTextBoxSubject.Focus()
        End If
        If e.KeyCode = Keys.F2 Then
            GoodsDescHelp()
        End If
    End Sub
   
#End Region

#Region "Textbox KeyPress"

    Private Sub TextBoxFactory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxFactory.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
        End If
    End Sub
    Private Sub TextBoxLCValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxLCValue.KeyPress
        Dim GblSearch As New clsGblSearch
        ' The check gets the current text, a numeric argument (2 here, 0 for the request number)
        ' and the event. Its result becomes Handled, and a True value makes Windows Forms discard
        ' the typed character.
        e.Handled = GblSearch.CheckNumber(TextBoxLCValue.Text, 2, e)
    End Sub
    Private Sub TextBoxLCReqNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxLCReqNo.KeyPress
        Dim GblSearch As New clsGblSearch
        e.Handled = GblSearch.CheckNumber(TextBoxLCReqNo.Text, 0, e)
    End Sub
    Private Sub TextBoxSupplier_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxSupplier.KeyPress
    End Sub

#End Region
#Region "label_click"
    Private Sub LabelFactory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelFactory.Click
        ' A made-up F2 key event is passed straight to the key handler, so clicking the label
        ' follows exactly the F2 path, including the New-mode block on the request number.
        Dim key As New KeyEventArgs(Keys.F2)
        TextBoxFactory_KeyDown(sender, key)
    End Sub
    Private Sub LabelLcReqNO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelLcReqNO.Click
        Dim key As New KeyEventArgs(Keys.F2)
        TextBoxLCReqNo_KeyDown(sender, key)
    End Sub
    Private Sub LabelFactoryBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelFactoryBank.Click
        Dim key As New KeyEventArgs(Keys.F2)
        TextBoxFactoryBank_KeyDown(sender, key)
    End Sub

    Private Sub LabelSupplierBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSupplierBank.Click
        Dim key As New KeyEventArgs(Keys.F2)
        TextBoxSupplier_KeyDown(sender, key)
    End Sub
    Private Sub LabelCurrency_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCurrency.Click
        Dim key As New KeyEventArgs(Keys.F2)
        TextBoxCurrency_KeyDown(sender, key)
    End Sub
#End Region


#Region "Help"

    ''to show help for factory

    Private Sub FactoryHelp()
        ' A non-zero Tag means a factory is already chosen. The user must blank the text first,
        ' which resets the Tag in KeyUp, before the search opens again.
        If Val(TextBoxFactory.Tag) <> 0 Then
            Exit Sub
        End If
        Dim objGblSearch As New clsGblSearch
        Dim objFactoryBank As clsGblSearch.FactoryBankType
        Try
            ' The typed text seeds the search, and the extra filter limits results to ACCTYPE U or
            ' S.
            objFactoryBank = objGblSearch.FactoryBankHelp(Trim(TextBoxFactory.Text), " AND ACCTYPE in ('U','S') ", "Factory Selection")
            ' If the search returns with Ret False, the box, its Tag and the focus are left as
            ' they were.
            If objFactoryBank.Ret = True Then
                TextBoxFactory.Text = Trim(objFactoryBank.BankName)
                ' The id is stored in the Tag before GetFactoryBank is called with it, so the Tag
                ' check above stops a second search on later Enter presses.
                TextBoxFactory.Tag = Val(objFactoryBank.BankId)

                GetFactoryBank(Val(objFactoryBank.BankId))

                ' In New mode the cursor goes to the buyer. Otherwise it goes to the request
                ' number, where F2 opens the request lookup.
                If OpType = "New" Then
                    TextBoxBuyer.Focus()
                Else
                    TextBoxLCReqNo.Focus()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub FactoryBankHelp()
        If Val(TextBoxFactoryBank.Tag) <> 0 Then
            Exit Sub
        End If
        Dim objGblSearch As New clsGblSearch
        Dim objFactoryBank As clsGblSearch.FactoryBankType
        Try
            ' This uses the same lookup as the factory, with the filter limited to ACCTYPE 'B' and
            ' TYPE 'FACTORY'. A chosen bank sends the cursor on to the supplier bank box.
            objFactoryBank = objGblSearch.FactoryBankHelp(Trim(TextBoxFactoryBank.Text), " AND ACCTYPE='B' AND TYPE='FACTORY' ", "Bank Selection")
            If objFactoryBank.Ret = True Then
                TextBoxFactoryBank.Text = Trim(objFactoryBank.BankName)
                TextBoxFactoryBank.Tag = Val(objFactoryBank.BankId)
                TextBoxSupplier.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub BuyerBankHelp()
        If Val(TextBoxSupplier.Tag) <> 0 Then
            Exit Sub
        End If
        Dim objGblSearch As New clsGblSearch
        Dim strSqlStr As String
        Dim objFactoryBank As clsGblSearch.FactoryBankType
        ' The filter picks buyer-type banks, and the result fills the supplier box. Focus then
        ' moves to the shipment date, whose Enter key leads on to currency.
        strSqlStr = " AND ACCTYPE='B' AND TYPE='Buyer' "
        Try
            objFactoryBank = objGblSearch.FactoryBankHelp(Trim(TextBoxSupplier.Text), strSqlStr, "Bank Selection")
            If objFactoryBank.Ret = True Then
                TextBoxSupplier.Text = Trim(objFactoryBank.BankName)
                TextBoxSupplier.Tag = Val(objFactoryBank.BankId)
                DateTimePickerShipmentDate.Focus()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub
#End Region

#End Region

End Class
