' Drives a cost-sheet entry form through its modes. The toolbar handler and its function-key
' shortcuts set OpType and switch the form between a locked view and an editable state. The load
' handler adapts captions, the approval panel and the tabs to the form's Tag, then calls Init,
' which clears every control, refills the company and user defaults and locks input through
' EnaDis. One shared add/delete routine serves the five detail grids and reruns the matching
' totals after a deletion. Key handlers move focus on Enter, open lookups on Enter or F2 while a
' field's Tag is zero, and reset that Tag to zero when the field's text is emptied.
Imports BMS.ClsCommon
Imports BMS.clsGeneral
Imports ADODB
Imports IsstControls.Print
Imports IsstControls.Print.GeneralPrintFunctions
Imports VB = Microsoft.VisualBasic
Imports System.Security.Cryptography
Imports BMS.PrintHelper
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

#Region "Form Level variables "

    ''' <summary>
    ''' Runs from Load, from Add and from Mode (ignore changes), so it always leaves a blank,
    ''' read-only sheet with the default company and user filled in. The order is fixed:
    ''' ClearControls blanks txtCompany and txtMerch, so the defaults must be written after it or
    ''' they would be wiped.
    ''' </summary>
    Public Function Init()
        '######################################################################################################################
        'The Init function Initializes the form each time the New/ Cancel (Ignore Changes is clicked).
        '######################################################################################################################
        OpType = ""
        LabelTrackChanges.Tag = ""
        Call ToolbarWhenLoad(tbrGeneral)
        ' The first test ignores case only, while the "factory" test also trims spaces from the
        ' Tag.
        If LCase(Me.Tag) = "costingapproval" Or LCase(Trim(Me.Tag)) = "factory" Then
            ToolBarButton1.Visible = False
        End If
        Call ClearControls()
        txtCompany.Tag = gblCompDet.CompanyId
        txtCompany.Text = gblCompDet.Company
        fACTfINALvALUE = 0
        ' Lookup fields keep the display name in Text and the record id in Tag; here both default
        ' to the logged-in user.
        txtMerch.Text = gblUserName
        txtMerch.Tag = gblUserId
        trimId = 0
        lblAppUser.Text = gblUserName
        lblAppUser.Tag = gblUserId
        ' EnaDis(False) would leave ChkAmendment disabled, so it is enabled again below, and its
        ' Tag is cleared so later EnaDis calls stop forcing it off.
        Call EnaDis(False)
        ' Shows today's date as day/month/year, e.g. the 5th of March appears as 05/03 followed by
        ' the four-digit year.
        lblAppDt.Text = Format(Today, "dd/MM/yyyy")
        ChkAmendment.Enabled = True
        ChkAmendment.Tag = ""
    End Function
    ''' <summary>
    ''' Dispatches on the clicked button's Tag string rather than its position. Any exception raised
    ''' by the called routines is caught below and shown as a message box instead of propagating out
    ''' of the event.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Try


            Select Case e.Button.Tag
                ' Init resets OpType to "", so OpType must be set to "New" after Init; reversing
                ' the two lines would lose the mode. The amendment box is turned off again after
                ' EnaDis(True) has enabled it, because a new sheet cannot be an amendment.
                Case "Add"
                    Call Init()
                    OpType = "New"
                    Call ToolbarWhenAdd(tbrGeneral)
                    Call EnaDis(True)
                    ChkAmendment.Enabled = False
                ' Edit reloads nothing; EnaDis(True) unlocks the fields of the record already on
                ' screen.
                Case "Edit"
                    OpType = "Edit"
                    Call GenrForTblr(e, tbrGeneral, Me)
                    Call EnaDis(True)

                    ' EnaDis only enables TabDetail as a whole, so in factory-approval mode the
                    ' grids and panels inside it are disabled one by one to keep the detail lines
                    ' read-only while the header stays editable.
                    If LCase(Trim(Me.Tag)) = "fcostingapproval" Then
                        GrdFabric.Enabled = False
                        GrdTrims.Enabled = False
                        GrdProcess.Enabled = False
                        GrdMisc.Enabled = False
                        GrdAttach.Enabled = False
                        Panel12.Enabled = False
                        Panel11.Enabled = False
                        grdOtherCharges.Enabled = False
                    End If


                ' After confirmation, OpType "Delete" is set and Save is reused for the deletion.
                ' This happens only when CheckCostingUsed returns False; otherwise the user is
                ' told that a buyer order refers to the sheet and nothing is called.
                Case "Delete"
                    Dim ans As Long
                    ans = MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Text)
                    If ans = MsgBoxResult.No Then Exit Sub
                    OpType = "Delete"
                    If Not RbtnNotApp.Checked Then

                    End If

                    If CheckCostingUsed() = False Then
                        Call Save()
                    Else
                        MsgBox("Cost Sheet is refered in Buyer order.Delete Cannot be Proceed.", , Me.Text)
                    End If

                Case "Exit"
                    Call Me.Close()
                Case "Help"
                    Call CostNoHelp()
                ' After confirmation, GenrForTblr receives the click and Init then discards all
                ' entered data and locks the form.
                Case "Mode"
                    Dim ans As Long
                    ans = MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Text)
                    If ans = MsgBoxResult.No Then Exit Sub
                    Call GenrForTblr(e, tbrGeneral, Me)
                    Call Init()
                Case "Save"
                    Call Save()
                Case "Print"
                    OpType = "Print"
                    Dim ans As Long
                    ans = MsgBox("Do U Want print ? ", MsgBoxStyle.YesNo, Text)
                    If ans = MsgBoxResult.No Then Exit Sub
                    ' The cursor is reset only when Print returns normally; an exception goes
                    ' straight to the Catch block.
                    Call Print()
                    Me.Cursor = Cursors.Default
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub


#Region "Grid Related Functions Common for All Grids in Form"
    ''' <summary>
    ''' Shared by all five detail grids. On add, MaxRows grows by one and a blank row is inserted
    ''' below the active row. For example, with 10 rows and row 3 active, MaxRows becomes 11, the
    ''' new row is 4 and the cursor moves to column 1 of row 4. On delete, the active row is removed
    ''' and totals are recalculated according to GridName, which defaults to "Fabric".
    ''' </summary>
    Private Sub Add_Delete_Row(ByVal grdName As AxFPSpread.AxvaSpread, ByVal AddRow As Boolean, Optional ByVal GridName As String = "Fabric")
        '##############################################################################
        '  Private Sub Add_Delete_Row
        'This Subroutine is common for the grids in the form for Adding and 
        'Deleting the rows
        '##############################################################################

        With grdName
            If AddRow Then
                ' MaxRows is raised before InsertRows so the grid has room for the extra row at
                ' the bottom.
                .MaxRows = .MaxRows + 1
                .InsertRows((.ActiveRow) + 1, 1)
                .SetActiveCell((1), .ActiveRow + 1)
                grdName.Focus()
            Else
                .DeleteRows(.ActiveRow, 1)
                .MaxRows = .MaxRows - 1
                ' After deletion the active row index is unchanged, so the cursor lands on the row
                ' that moved up into the deleted row's place.
                .SetActiveCell((1), .ActiveRow)
                grdName.Focus()
                If GridName = "Trims" Then
                    ' These Tag tests are exact and case-sensitive, unlike the LCase tests in
                    ' Load. "FCostingApproval" and "factory" pick the factory variants of the
                    ' trims and process totals.
                    If Me.Tag = "FCostingApproval" Or Me.Tag = "factory" Then
                        TrimsCalculationsFactory()
                    Else
                        TrimsCalculations()
                    End If
                ElseIf GridName = "Process" Then
                    If Me.Tag = "FCostingApproval" Or Me.Tag = "factory" Then
                        ProcCalculationsFactory()
                    Else
                        ProcCalculations()
                    End If
                Else
                    FabricCalculation()
                End If
            End If
        End With
    End Sub

    Private Sub btnAdd_Fab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd_Fab.Click
        Call Add_Delete_Row(GrdFabric, True, "Fabric")
    End Sub
    Private Sub btnSub_Fab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSub_Fab.Click
        Call Add_Delete_Row(GrdFabric, False, "Fabric")
    End Sub
    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1 to 0, F2 to 8, F3 to 1, F5 to 5, F6 to 2,
    ''' F7 to 9, F8 to 7 and F9 to 4. A click event is built and passed to the toolbar handler only
    ''' when that button is visible, so a hidden button cannot be run from the keyboard. Reordering
    ''' the toolbar changes which command each key runs, because dispatch goes by the Tag of the
    ''' button found at that index.
    ''' </summary>
    Private Sub FrmPreCosting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim tbe As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(0))
            If Me.tbrGeneral.Buttons(0).Visible Then Me.tbrGeneral_ButtonClick(sender, tbe)
        End If

        If e.KeyCode = Keys.F3 Then
            Dim tbe As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(1))
            If Me.tbrGeneral.Buttons(1).Visible Then Me.tbrGeneral_ButtonClick(sender, tbe)
        End If

        If e.KeyCode = Keys.F5 Then
            Dim tbe As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(5))
            If Me.tbrGeneral.Buttons(5).Visible Then Me.tbrGeneral_ButtonClick(sender, tbe)
        End If

        If e.KeyCode = Keys.F6 Then
            Dim tbe As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(2))
            If Me.tbrGeneral.Buttons(2).Visible Then Me.tbrGeneral_ButtonClick(sender, tbe)
        End If

        If e.KeyCode = Keys.F7 Then
            Dim tbe As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(9))
            If Me.tbrGeneral.Buttons(9).Visible Then Me.tbrGeneral_ButtonClick(sender, tbe)
        End If

        If e.KeyCode = Keys.F8 Then
            Dim tbe As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(7))
            If Me.tbrGeneral.Buttons(7).Visible Then Me.tbrGeneral_ButtonClick(sender, tbe)
        End If

        If e.KeyCode = Keys.F9 Then
            Dim tbe As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(4))
            If Me.tbrGeneral.Buttons(4).Visible Then Me.tbrGeneral_ButtonClick(sender, tbe)
        End If

        If e.KeyCode = Keys.F10 Then

        End If

        If e.KeyCode = Keys.F2 Then
            Dim tbe As ToolBarButtonClickEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(8))
            If Me.tbrGeneral.Buttons(8).Visible Then Me.tbrGeneral_ButtonClick(sender, tbe)
        End If

    End Sub


    ''' <summary>
    ''' The Tag chooses the mode. "fcostingapproval" and "factory" relabel the form as factory
    ''' costing with P.CostNo and F.CostNo captions, "costingapproval" enables the approval panel,
    ''' and any other value is plain pre-costing, which hides the reference number and removes the
    ''' OtherCharges tab. These first tests ignore case.
    ''' </summary>
    Private Sub FrmPreCosting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If LCase(Trim(Me.Tag)) = "fcostingapproval" Then
            LabCaption.Text = "           TARGET - Factory Costing   "
            Me.Text = "Factory Costing"
            pnlApproval.Enabled = False
            Label26.Text = "P.CostNo"
            lblCostNo.Text = "F.CostNo"
        Else
            If LCase(Me.Tag) = "costingapproval" Then
                pnlApproval.Enabled = True
                LabCaption.Text = "           TARGET - Pre Costing Approval  "
            ElseIf LCase(Trim(Me.Tag)) = "factory" Then
                LabCaption.Text = "           TARGET - Factory Costing   "
                Me.Text = "Factory Costing"
                pnlApproval.Enabled = False
                Label26.Text = "P.CostNo"
                lblCostNo.Text = "F.CostNo"
            Else
                pnlApproval.Enabled = False
                LabCaption.Text = "           TARGET - Pre Costing   "
                Label26.Visible = False
                TextBoxRefNo.Visible = False
                TabDetail.TabPages.Remove(OtherCharges)
            End If
        End If


        GrdFabric.MaxRows = 10

        ' Init must run before EditRetrive below, because its ClearControls call would otherwise
        ' wipe the retrieved record.
        Call Init()

        Call Design_MIS_Grid()
        ' These later tests are exact and case-sensitive, so only the Tags "CostingApproval" and
        ' "FCostingApproval" load the sheet numbered AppCostNo and open tab index 5.
        If Trim(Me.Tag) = "CostingApproval" Then
            pnlApproval.Enabled = True
            LabCaption.Text = "   "
            Call EditRetrive(AppCostNo)
            TabDetail.SelectedIndex = 5
            ' CostingApproval mode removes the OtherCharges tab, while FCostingApproval keeps it
            ' and shows ChckApp.
            TabDetail.TabPages.Remove(OtherCharges)
        End If

        If Trim(Me.Tag) = "FCostingApproval" Then
            pnlApproval.Enabled = True
            LabCaption.Text = "   "
            Me.ChckApp.Visible = True
            Call EditRetrive(AppCostNo)
            TabDetail.SelectedIndex = 5
        End If

    End Sub

    Private Sub btnAdd_Trims_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd_Trims.Click
        Call Add_Delete_Row(GrdTrims, True, "Trims")
    End Sub
    Private Sub btnSub_Trims_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSub_Trims.Click
        Call Add_Delete_Row(GrdTrims, False, "Trims")
    End Sub

    Private Sub btnAdd_Proc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd_Proc.Click
        Call Add_Delete_Row(GrdProcess, True, "Process")
    End Sub
    Private Sub btnSub_Proc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSub_Proc.Click
        Call Add_Delete_Row(GrdProcess, False, "Process")
    End Sub

    ''' <summary>
    ''' The misc and attachment buttons pass "Fabric", so their deletions rerun the fabric totals.
    ''' </summary>
    Private Sub btnAdd_Misc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd_Misc.Click
        Call Add_Delete_Row(GrdMisc, True, "Fabric")
    End Sub
    Private Sub btnSub_Misc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSub_Misc.Click
        Call Add_Delete_Row(GrdMisc, False, "Fabric")
    End Sub

    Private Sub btnAdd_Attach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd_Attach.Click
        Call Add_Delete_Row(GrdAttach, True, "Fabric")
    End Sub
    Private Sub btnSub_Attach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSub_Attach.Click
        Call Add_Delete_Row(GrdAttach, False, "Fabric")
    End Sub
#End Region

#End Region

#Region "Clear /Eanble/Disable  Controls"
    ''' <summary>
    ''' Lookup fields get an empty Text and a Tag of 0, or "" for factory and division. The zero Tag
    ''' is what the Enter/F2 handlers test, so clearing a field makes its lookup available again.
    ''' </summary>
    Private Sub ClearControls()
        '#######################################################################################################################
        ' Private Sub ClearControls()
        'This Subroutine Initialises all the control values in the form to FALSE,ZERO or EMPTY depending
        'on the type of control.This is  done before the New mode and before retrieving Existing Record.
        '##########################################################################################################
        txtCostNo.ReadOnly = False
        txtBuyer.Text = ""
        txtBuyer.Tag = 0
        txtCostNo.Text = ""
        txtCostNo.Tag = 0
        DtpCostDate.Value = Now
        txtStyle.Text = ""
        txtUOM.Text = ""
        txtUOM.Tag = 0
        txtCostSize.Text = ""
        txtQty.Text = ""
        txtFactoryName.Text = ""
        txtFactoryName.Tag = ""
        RbtnSample.Checked = True
        txtMerch.Text = ""
        txtCompany.Text = ""
        txtCompany.Tag = 0
        txtDivision.Text = ""
        txtDivision.Tag = ""
        txtSeason.Text = ""
        txtSeason.Tag = 0
        txtGarment.Text = ""
        txtGarment.Tag = 0
        txtFabric.Text = ""
        txtPacking.Text = ""
        ' The currency text defaults to USD rather than being left empty.
        txtCurrency.Text = "USD"
        ChkGSP.Checked = False
        txttargetPrcice1.Text = ""
        txtTargetPrice2.Text = ""
        TextBoxRefNo.Text = ""
        lblGroup1.Tag = ""
        lblGroup2.Tag = ""
        lblGroup3.Tag = ""
        lblGroup4.Tag = ""
        lblTorsatraPri1.Text = ""
        lblTorsatraPri2.Text = ""
        lblTorsatraPri3.Text = ""
        lblTorsatraPri4.Text = ""

        ChckApp.Checked = False
        ChkRepeat.Checked = False
        ChkAmendment.Checked = False

        txtNetPer.Text = ""
        ' Totals are shown with three decimals, so 0 appears as 0.000 and 12.5 as 12.500.
        txtGroup1.Text = Format(0, "#0.000")
        txtGroup2.Text = Format(0, "#0.000")
        txtGroup3.Text = Format(0, "#0.000")
        txtGroup4.Text = Format(0, "#0.000")
        txtNet1.Text = Format(0, "#0.000")
        txtNet2.Text = Format(0, "#0.000")
        txtNet3.Text = Format(0, "#0.000")
        txtNet4.Text = Format(0, "#0.000")

        txtNetPerTrims.Text = ""
        txtGrandtrims.Text = Format(0, "#0.000")
        txtNetTrims.Text = Format(0, "#0.000")
        txtNetPerProc.Text = ""
        txtgrandProc.Text = Format(0, "#0.000")

        txtNetProc.Text = Format(0, "#0.000")
        RbtnSample.Checked = True
        RptPipeline.Checked = True
        RbtnNotApp.Checked = True
        ' Setting MaxRows to 0 and then to 10 drops every existing row and restores ten empty
        ' ones; each grid below is reset the same way.
        GrdFabric.MaxRows = 0
        GrdFabric.MaxRows = 10
        GrdTrims.MaxRows = 0
        GrdTrims.MaxRows = 10
        GrdProcess.MaxRows = 0
        GrdProcess.MaxRows = 10
        ' ChckApp stays hidden here; only Load makes it visible again, in FCostingApproval mode.
        Me.ChckApp.Visible = False
        GrdMisc.MaxRows = 0
        GrdMisc.MaxRows = 10
        Call Design_MIS_Grid()
        GrdAttach.MaxRows = 0
        GrdAttach.MaxRows = 10
        TabDetail.SelectedIndex = 0
        TextBoxTemplateName.Text = ""
        TextBoxTemplateName.Tag = 0
        lblApprovedby.Text = ""
        lblApprovedDate.Text = ""
        Call ClearApprovals()
        Call ClearPhoto()
    End Sub
    ''' <summary>
    ''' Toggles the header fields and TabDetail, which holds the detail grids. txtBuyer and
    ''' txtCostNo are not in this list, so they stay usable for lookups while the rest of the form
    ''' is locked.
    ''' </summary>
    Private Sub EnaDis(ByVal Ena As Boolean)
        '#############################################################################################################################
        'Private Sub EnaDis(ByVal Ena As Boolean)
        'This Subroutine Makes the entire form enabled or disabled depending on the boolean
        'variable passed to it.
        '#############################################################################################################################
        DtpCostDate.Enabled = Ena
        txtStyle.Enabled = Ena
        txtUOM.Enabled = Ena
        txtCostSize.Enabled = Ena
        txtQty.Enabled = Ena
        txtMerch.Enabled = Ena
        txtCompany.Enabled = Ena
        txtDivision.Enabled = Ena
        txtSeason.Enabled = Ena
        txtGarment.Enabled = Ena
        txtFabric.Enabled = Ena
        txtPacking.Enabled = Ena
        txtCurrency.Enabled = Ena
        TextBoxRefNo.Enabled = Ena
        ChckApp.Enabled = Ena
        txttargetPrcice1.Enabled = Ena
        txtTargetPrice2.Enabled = Ena
        RbtnSample.Enabled = Ena
        RbtnBulk.Enabled = Ena
        RbtnConfirm.Enabled = Ena
        RptnCancelled.Enabled = Ena
        RptPipeline.Enabled = Ena
        txtFactoryName.Enabled = Ena
        ChkGSP.Enabled = Ena
        ChkRepeat.Enabled = Ena
        ' While ChkAmendment's Tag is "Amendment", the box stays disabled whatever Ena is; Init
        ' clears that Tag.
        If ChkAmendment.Tag = "Amendment" Then
            ChkAmendment.Enabled = False
        Else
            ChkAmendment.Enabled = Ena
        End If
        TabDetail.Enabled = Ena

    End Sub
#Region "Enter Key to Help"
    ''' <summary>
    ''' Once the text is emptied, the stored id in Tag goes back to 0, so the next Enter or F2 opens
    ''' the lookup again instead of being ignored. The handlers below do the same for their fields.
    ''' </summary>
    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Trim(txtBuyer.Text).Length = 0 Then txtBuyer.Tag = 0
    End Sub
    Private Sub txtCostNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCostNo.KeyUp
        If Trim(txtCostNo.Text).Length = 0 Then txtCostNo.Tag = 0
    End Sub
    Private Sub txtUOM_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOM.KeyUp
        If Trim(txtUOM.Text).Length = 0 Then txtUOM.Tag = 0
    End Sub

    Private Sub txtMerch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMerch.KeyUp
        If Trim(txtMerch.Text).Length = 0 Then txtMerch.Tag = 0
    End Sub

    ''' <summary>
    ''' Runs on KeyPress, which fires before the typed character reaches Text, so the emptiness test
    ''' sees the text as it was before the key.
    ''' </summary>
    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCompany.KeyPress
        If Trim(txtCompany.Text).Length = 0 Then txtCompany.Tag = 0
    End Sub

    Private Sub txtGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyUp
        If Trim(txtGarment.Text).Length = 0 Then txtGarment.Tag = 0
    End Sub

    Private Sub txtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyUp
        If Trim(txtSeason.Text).Length = 0 Then txtSeason.Tag = 0
    End Sub

#End Region

#Region "F2 Based Help"


    ''' <summary>
    ''' Enter or F2 opens the lookup only while Tag is 0, meaning no record has been picked yet.
    ''' With txtBuyer.Tag at 0, BuyerHelp opens; with a non-zero Tag such as 12, the handler exits
    ''' and the KeyPress handler just moves focus on Enter.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Val(txtBuyer.Tag) <> 0 Then Exit Sub
            Call BuyerHelp()
        End If
    End Sub
    Private Sub txtCostNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCostNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Val(txtCostNo.Tag) <> 0 Then Exit Sub
            Call CostNoHelp()
        End If
    End Sub
    Private Sub DtpCostDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpCostDate.KeyDown

    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown

    End Sub
    Private Sub txtUOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOM.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Val(txtUOM.Tag) <> 0 Then Exit Sub
            UOMHelp(Trim(txtUOM.Text), GrdFabric, 1, 1, True)
        End If
    End Sub
    Private Sub txtCostSize_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCostSize.KeyDown

    End Sub
    Private Sub txtQty_CSize_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown

    End Sub

    Private Sub txtCurrency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrency.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Val(txtCurrency.Tag) <> 0 Then Exit Sub
            currencyHelp(Trim(txtCurrency.Text), GrdFabric, 1, 1, True)
        End If
    End Sub


    Private Sub txtMerch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMerch.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Val(txtMerch.Tag) <> 0 Then Exit Sub
            MerchandiserHelp()
        End If
    End Sub
    Private Sub RbtnSample_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RbtnSample.KeyDown

    End Sub
    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Val(txtCompany.Tag) <> 0 Then Exit Sub
            CompanyHelp()
        End If
    End Sub

    ''' <summary>
    ''' When a season is already chosen, Enter or F2 skips the lookup and moves straight to the
    ''' garment field.
    ''' </summary>
    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Val(txtSeason.Tag) <> 0 Then
                txtGarment.Focus()
                Exit Sub
            End If
            SeasonHelp()
        End If
    End Sub

    Private Sub txtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Val(txtGarment.Tag) <> 0 Then Exit Sub
            GarmentHelp()
        End If
    End Sub

    Private Sub txtFabric_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFabric.KeyDown

    End Sub

    Private Sub txtPacking_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPacking.KeyDown

    End Sub
#End Region

#Region "keyPress Events"

    Private Sub txtCurrency_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrency.KeyUp
        If Trim(txtCurrency.Text).Length = 0 Then txtCurrency.Tag = 0
    End Sub

    ''' <summary>
    ''' Enter moves focus through a fixed chain: Buyer, CostNo if enabled or else Style, then date,
    ''' Style, Qty, UOM, CostSize, Currency, the sample option, Merch, Company and Season.
    ''' </summary>
    Private Sub txtBuyer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuyer.KeyPress
        If e.KeyChar = ChrW(13) Then
            If txtCostNo.Enabled Then
                txtCostNo.Focus()
            Else
                txtStyle.Focus()
            End If
        End If
    End Sub

    Private Sub txtCostNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCostNo.KeyPress
        If e.KeyChar = ChrW(13) Then DtpCostDate.Focus()

    End Sub

    Private Sub DtpCostDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DtpCostDate.KeyPress
        If e.KeyChar = ChrW(13) Then txtStyle.Focus()
    End Sub

    Private Sub txtStyle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStyle.KeyPress
        If e.KeyChar = ChrW(13) Then txtQty.Focus()
    End Sub

    ''' <summary>
    ''' Keys other than Enter are passed to CheckNumber with the current text and 2, and its result
    ''' becomes e.Handled, so a True result discards the keystroke.
    ''' </summary>
    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtUOM.Focus()
        Else
            Dim objSearch As clsGblSearch = New clsGblSearch
            e.Handled = objSearch.CheckNumber(txtQty.Text, 2, e)
        End If
    End Sub

    Private Sub txtQty_CSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then

        End If
    End Sub

    Private Sub txtUOM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUOM.KeyPress
        If e.KeyChar = ChrW(13) Then txtCostSize.Focus()
    End Sub

    Private Sub txtCostSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCostSize.KeyPress
        If e.KeyChar = ChrW(13) Then txtCurrency.Focus()
    End Sub

    Private Sub txtOrderno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then

        End If
    End Sub

    Private Sub txtCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCurrency.KeyPress
        If e.KeyChar = ChrW(13) Then RbtnSample.Focus()
    End Sub
    Private Sub RbtnSample_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RbtnSample.KeyPress
        If e.KeyChar = ChrW(13) Then txtMerch.Focus()
    End Sub

    Private Sub txtMerch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMerch.KeyPress
        If e.KeyChar = ChrW(13) Then txtCompany.Focus()
    End Sub

    ''' <summary>
    ''' txtCompany's KeyPress event is also handled by txtCompany_KeyUp above, so both run on every
    ''' key press.
    ''' </summary>
    Private Sub txtCompany_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCompany.KeyPress
        If e.KeyChar = ChrW(13) Then txtSeason.Focus()
    End Sub

    Private Sub txtEnqNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            txtSeason.Focus()
        End If
    End Sub
#End Region

#End Region

End Class
