' Handles validation, deletion, lookups, keyboard navigation and repeat-order loading for the
' fabric specification grid grdDetails and the header fields around it. Grid code reaches a cell
' by first setting .Row and .Col and then reading .Text, .Value or .CellTag, so each step relies
' on the cell position left by the step before. Edits to COLCONS and the column two to its right
' recompute a row total into column 16, with the same formula repeated in the Change, KeyDown and
' KeyUp handlers. Lookups go through clsGblSearch and keep the chosen id in a control's Tag or a
' cell's CellTag. Deletion and color/size retrieval call WovenServ.WovenService, and function keys
' pressed on the form or in the grid are routed to toolbar buttons through frmFabSpec_KeyDown.
Imports ADODB
Imports System.Math
Imports System.Xml
Imports System.Xml.XPath
Imports System.Web
Imports System.Web.Services.Protocols
Imports Target.Common


Partial Public Class frmFabSpec
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Returns True only when the grid has at least one row that is either selected (nonzero value
    ''' in column 1) or reads "Close" in column 1, and every selected row passes the checks below.
    ''' Each early Exit Function leaves the default False, so one failing row blocks the whole save.
    ''' </summary>
    Private Function ValidToSave() As Boolean
        ' Set when a selected or closed row is found; it decides the final result once the loop
        ' ends.
        Dim Bln As Boolean
        Dim pstr As String
        Dim pint As Integer

        With grdDetails
            ' An empty grid both shows a message box and flags txtFabCode through ShowError before
            ' returning False.
            If .MaxRows = 0 Then
                MsgBox("Minimum One Row To Save the Fabric Specification", MsgBoxStyle.Critical, Me.Text)
                txtFabCode.Focus()
                Call ShowError(txtFabCode, "Minimum One Row To Save the Fabric Specification")
                Exit Function
            End If

            For pint = 1 To .MaxRows

                .Row = pint
                .Col = 1
                ' A nonzero column 1 means the row is chosen for saving; only these rows get the
                ' consumption, pattern, position and date checks. Rows with zero in column 1 count
                ' toward the result only when their text reads "Close".
                If Val(.Value) Then
                    Bln = True
                    .Col = COLCONS
                    ' Consumption text that is empty or not numeric gives Val 0 and is refused the
                    ' same way as an explicit 0.
                    If Val(.Text) = 0 Then
                        MsgBox("Please Enter the Consumption of Fabric", MsgBoxStyle.Critical, Me.Text)
                        .Row = pint
                        .Col = COLCONS
                        .Focus()
                        Exit Function
                    End If

                    .Col = COLPATTERN

                    pstr = UCase(Trim(.Text))

                    ' The pattern is upper-cased before comparison, so "grey" or "Gada" also
                    ' trigger the warning, but the spec type test below is case-sensitive against
                    ' "Grey". Answering No returns False; Yes lets validation go on to the
                    ' position check.
                    If pstr = "GREY" Or pstr = "GADA" Then
                        .Col = ColSpecType
                        If Trim(.Text) <> "Grey" Then
                            If MsgBox("You are selected color as Grey,But Spectype is Finished. Do You Want to Continue? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Function
                        End If
                    End If
                    .Col = COLPOSTITION
                    If Trim(.Text) = "" Then
                        MsgBox("Please Enter the Position", MsgBoxStyle.Critical, Me.Text)
                        .Row = pint
                        .Col = COLPOSTITION
                        .Focus()
                        Exit Function
                    End If
                    .Col = COLREFERENCE
                    ' A zero CellTag on the reference cell selects the delivery-date rule; rows
                    ' whose reference cell holds a nonzero tag skip it.
                    If Val(.CellTag) = 0 Then
                        ''------------ CHECK FOR REQDT ENTRY FOR NEW ITEMS ---
                        .Col = COLReqDt
                        ' Text that is not a date skips the comparison, so an empty date cell
                        ' passes. A date equal to Today passes too, because only dates strictly
                        ' earlier are refused.
                        If IsDate(.Text) Then
                            pstr = Trim(.Text)
                            If CDate(pstr) < Today Then
                                MsgBox("Request Delivery Date Should be Greater than or Equal to Current Date", MsgBoxStyle.Information, Me.Text)
                                ' ShowCell scrolls the offending cell into view and SetActiveCell
                                ' puts the edit cursor on it, unlike the earlier checks, which
                                ' only set Row and Col.
                                .ShowCell(COLReqDt, pint, FPSpread.PositionConstants.PositionUpperCenter)
                                .SetActiveCell(COLReqDt, pint)
                                .Focus()
                                Exit Function
                            End If
                        End If
                    End If
                Else
                    ' .Col is still 1 here, so this reads the same cell whose value was zero.
                    If Trim(.Text) = "Close" Then
                        Bln = True
                    End If
                End If

            Next
            If Bln = False Then
                MsgBox("Minimum One Fabric Item Should be Selected", MsgBoxStyle.Critical, Me.Text)
            Else
                ValidToSave = True
            End If
        End With
    End Function

    ''' <summary>
    ''' Deletes the whole specification for the order whose id is in txtOrderNo.Tag, but only after
    ''' scanning every row: one row whose column 1 reads "Close" stops the deletion and reports its
    ''' 1-based row number.
    ''' </summary>
    Private Sub Delete()
        Dim StrRetMerr As String
        'Check already any entry is fine only valid condition for delete here
        Dim lngRow As Long

        With grdDetails
            For lngRow = 1 To .MaxRows
                .Row = lngRow
                .Col = 1
                If Trim(.Text) = "Close" Then
                    MsgBox("Po raised for this Item or Request Received for this Item,Can't Delete - Row No=" & lngRow, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            Next
        End With

        Dim objwoven As New WovenServ.WovenService

        ' The service's reply is treated as success when it is blank after trimming; any other
        ' text is shown as the error and the form is left as it was.
        StrRetMerr = objwoven.FabricSpecDel(txtOrderNo.Tag)
        If Len(Trim(StrRetMerr)) = 0 Then
            MsgBox("Records Delete", MsgBoxStyle.Information, Me.Text)
            ' Init resets the form after a successful delete, before focus returns to txtBuyer.
            Init()
            txtBuyer.Focus()
        Else
            MsgBox(StrRetMerr, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    Private Sub txtPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPosition.TextChanged
    End Sub

    Private Sub txtIpoNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpoNo.TextChanged
    End Sub

    Private Sub grdDetails_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdDetails.Advance
    End Sub

    ''' <summary>
    ''' Opens the supplier search for the vendor cell of the given row, but only while that cell's
    ''' CellTag is zero, so a row that already holds a vendor id is not searched again. StrCond
    ''' starts unset, so the concatenation yields just " And AccType in ('F')". The chosen name goes
    ''' to the cell text and Val of its id to CellTag.
    ''' </summary>
    Private Sub GridLevelVendorHelp(ByVal lngActRow As Long)
        Dim StrCond As String
        Dim objGsearch As New clsGblSearch
        Dim lngActCol As Long
        Dim ObjVend As New clsGblSearch.GenMasterType
        With grdDetails
            .Row = lngActRow
            .Col = COLVENDOR
            If Val(.CellTag) = 0 Then
                StrCond = StrCond & " And AccType in ('F')"
                ObjVend = objGsearch.GeneralMaster(StrCond, "Fabric Supplier", Trim(.Text))
                ' Row and Col are set again after the search so the result is written to the
                ' requested row's vendor cell.
                .Row = lngActRow
                .Col = COLVENDOR
                .Text = Trim(ObjVend.AccName)
                .CellTag = Val(ObjVend.AccId)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs on each key press in the grid: in the column five to the right of COLCONS it opens the
    ''' vendor search, and in COLCONS it recomputes the row total.
    ''' </summary>
    Private Sub grdDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        With grdDetails
            Select Case .ActiveCol
                Case COLCONS + 5       'COLVENDOR
                    Call GridLevelVendorHelp(.ActiveRow)
                Case COLCONS + 0
                    Dim Conc As Double
                    Dim QtyPcs As Double
                    Dim total As Double
                    Dim Allow As Double
                    With grdDetails
                        Select Case .ActiveCol
                            ' Only the COLCONS case reaches this inner Select, since the outer
                            ' case admits no other column for this branch.
                            Case COLCONS + 0, COLCONS + 2
                                .Row = .ActiveRow
                                .Col = COLCONS
                                Conc = Val(.Text)
                                .Col = COLQTYPCS
                                QtyPcs = Val(.Text)
                                .Col = COLALLOW
                                Allow = Val(.Text)
                                ' Total is consumption times quantity, plus Allow percent of that,
                                ' rounded to 3 decimals. Example: 1.5 × 100 = 150; 150 + 150 × 5 /
                                ' 100 = 157.5, written as "157.500". A zero total is written as
                                ' ".000" because the leading # in the format drops the zero.
                                total = Conc * QtyPcs
                                total = Round(total + (total * (Allow / 100)), 3)
                                .Col = 16
                                .Text = Format(Val(total), "#.000")
                        End Select
                    End With
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Ticking enables the matching text box and moves focus to it; unticking disables it and
    ''' clears its text, so text typed earlier is discarded when the option is turned off. The next
    ''' three handlers follow the same pattern.
    ''' </summary>
    Private Sub chkProcess_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProcess.CheckedChanged
        If chkProcess.Checked = True Then
            txtProcessText.Enabled = True : txtProcessText.Focus()
        Else
            txtProcessText.Enabled = False : txtProcessText.Text = ""
        End If
    End Sub

    Private Sub chkEmb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmb.CheckedChanged
        If chkEmb.Checked = True Then
            txtEmbText.Enabled = True : txtEmbText.Focus()
        Else
            txtEmbText.Enabled = False : txtEmbText.Text = ""
        End If
    End Sub

    Private Sub chkPrint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrint.CheckedChanged
        If chkPrint.Checked = True Then
            txtPrintText.Enabled = True : txtPrintText.Focus()
        Else
            txtPrintText.Enabled = False : txtPrintText.Text = ""
        End If
    End Sub

    Private Sub chkBleach_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBleach.CheckedChanged
        If chkBleach.Checked = True Then
            txtBleachText.Enabled = True : txtBleachText.Focus()
        Else
            txtBleachText.Enabled = False : txtBleachText.Text = ""
        End If
    End Sub

    Private Sub lstColors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstColors.SelectedIndexChanged
    End Sub

    Private Sub chkBleach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBleach.Click
    End Sub

    Private Sub txtFabCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFabCode.TextChanged
    End Sub

    ''' <summary>
    ''' Unticking also clears chkSameColor; in both branches chkSameColor ends up enabled.
    ''' </summary>
    Private Sub ChkCreateItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCreateItem.CheckedChanged
        If ChkCreateItem.Checked = True Then
            chkSameColor.Enabled = True
        Else
            chkSameColor.Checked = False
            chkSameColor.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the row total whenever a cell in COLCONS or the column two to its right changes,
    ''' using the same formula as the key handlers, so the total follows edits in either column.
    ''' </summary>
    Private Sub grdDetails_Change(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdDetails.Change
        With grdDetails
            Select Case .ActiveCol
                Case COLCONS + 0, COLCONS + 2
                    Dim Conc As Double
                    Dim QtyPcs As Double
                    Dim total As Double
                    Dim Allow As Double
                    With grdDetails
                        .Row = .ActiveRow
                        .Col = COLCONS
                        Conc = Val(.Text)
                        .Col = COLQTYPCS
                        QtyPcs = Val(.Text)
                        .Col = COLALLOW
                        Allow = Val(.Text)
                        total = Conc * QtyPcs
                        total = Round(total + (total * (Allow / 100)), 3)
                        .Col = 16
                        .Text = Format(Val(total), "#.000")
                    End With
            End Select
        End With
    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
    End Sub

    Private Sub chkSameColor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSameColor.CheckedChanged


    End Sub

    ''' <summary>
    ''' RGB builds an OLE color value, which ColorTranslator.FromOle turns into a Color to highlight
    ''' the box while it has focus; LostFocus restores white.
    ''' </summary>
    Private Sub txtCompany_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        Dim ciColor As Integer
        ciColor = RGB(247, 254, 214)
        txtCompany.BackColor = ColorTranslator.FromOle(ciColor)
    End Sub

    Private Sub txtCompany_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        txtCompany.BackColor = Color.White
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If (e.KeyCode = Keys.Enter) Or e.KeyCode = Keys.F2 Then
            CompanyHelp()
        End If
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Clearing the text also clears the stored company id in Tag, so the id cannot outlive the
        ' name it belonged to.
        If Len(Trim(txtCompany.Text)) = 0 Then txtCompany.Tag = ""
    End Sub

    Private Sub CompanyHelp()
        Dim objGsearch As New clsGblSearch
        Dim objCompany As New clsGblSearch.CompanyType

        ' The fields change only when the search reports success; a cancelled search leaves the
        ' typed text and the previous Tag in place.
        objCompany = objGsearch.CompanyHelp(Trim(txtCompany.Text))
        If objCompany.Ret = True Then
            txtCompany.Text = Trim(objCompany.Company)
            txtCompany.Tag = Val(objCompany.CompanyId)
            If txtBuyer.Enabled = True Then txtBuyer.Focus()
        End If
    End Sub

    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        ' Clicking the label acts as a toggle: with a company id stored it clears both text and
        ' id, otherwise it opens the company search.
        If Val(txtCompany.Tag) <> 0 Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        Else
            Call CompanyHelp()
        End If
    End Sub

    Private Sub txtCons_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCons.TextChanged
    End Sub

    Private Sub txtAllow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAllow.TextChanged
    End Sub

    Private Sub txtAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAllow.KeyPress
        Dim objGSearch As New clsGblSearch
        ' Setting e.Handled to CheckNumber's result discards the keystroke whenever CheckNumber
        ' returns True, so txtAllow only takes the characters CheckNumber lets through.
        e.Handled = objGSearch.CheckNumber(txtAllow.Text, 3, e)
    End Sub
    ''' <summary>
    ''' Looks up a buyer's short code with ExecuateQuery, reading the result late-bound through
    ''' Object. Val forces the id to a number before it goes into the SQL text. With no table
    ''' returned the result is "", but when the table has no rows the function ends without
    ''' assigning, so the caller gets Nothing.
    ''' </summary>
    Function BuyerShortCode(ByVal lngBuyerid As Long) As String
        Dim DSShCode As Object = New DataSet
        Dim StrShCode As String
        StrShCode = "Select ShCode from tblbuyerMst where BuyerId=" & Val(lngBuyerid)
        DSShCode = ExecuateQuery(StrShCode)
        If DSShCode.tables.count <> 0 Then
            If DSShCode.tables(0).rows.count <> 0 Then
                BuyerShortCode = Trim(DSShCode.tables(0).rows(0).item("ShCode"))
            End If
        Else
            BuyerShortCode = ""
        End If
    End Function
    ''' <summary>
    ''' Recomputes the total on key release in COLCONS, then forwards the key to frmFabSpec_KeyDown
    ''' so the function-key shortcuts also work while the grid has focus.
    ''' </summary>
    Private Sub grdDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdDetails.KeyUpEvent
        With grdDetails
            Select Case .ActiveCol
                Case COLCONS + 0, COLCONS + 2
                    ' Of the two columns admitted by the outer case, only COLCONS is recomputed
                    ' here.
                    Select Case .ActiveCol
                        Case COLCONS
                            Dim Conc As Double
                            Dim QtyPcs As Double
                            Dim total As Double
                            Dim Allow As Double
                            With grdDetails
                                .Row = .ActiveRow
                                .Col = COLCONS
                                Conc = Val(.Text)
                                .Col = COLQTYPCS
                                QtyPcs = Val(.Text)
                                .Col = COLALLOW
                                Allow = Val(.Text)
                                total = Conc * QtyPcs
                                total = Round(total + (total * (Allow / 100)), 3)
                                .Col = 16
                                .Text = Format(Val(total), "#.000")
                            End With
                    End Select
            End Select
        End With
        ' A new KeyEventArgs is built from the grid's key code because the grid event carries its
        ' own argument type.
        Call frmFabSpec_KeyDown(sender, New KeyEventArgs(e.keyCode))
    End Sub

    Private Sub tbrGeneral_ButtonDropDown(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonDropDown
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index and calls tbrGeneral_ButtonClick as if that
    ''' button were clicked. The indices are not in key order: F1→0, F3→1, F5→5, F6→2, F7→9, F8→7,
    ''' F9→4. A shortcut does nothing while its button is hidden, so hiding a button also disables
    ''' its key; F10 is caught but has no action.
    ''' </summary>
    Private Sub frmFabSpec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim MyBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then Call tbrGeneral_ButtonClick(sender, MyBtnClick)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim MyBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then Call tbrGeneral_ButtonClick(sender, MyBtnClick)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim MyBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then Call tbrGeneral_ButtonClick(sender, MyBtnClick)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim MyBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then Call tbrGeneral_ButtonClick(sender, MyBtnClick)
        End If
        If e.KeyCode = Keys.F7 Then
            Dim MyBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then Call tbrGeneral_ButtonClick(sender, MyBtnClick)
        End If
        If e.KeyCode = Keys.F8 Then
            Dim MyBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then Call tbrGeneral_ButtonClick(sender, MyBtnClick)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim MyBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then Call tbrGeneral_ButtonClick(sender, MyBtnClick)
        End If
        If e.KeyCode = Keys.F10 Then
        End If
    End Sub

    Private Sub frmFabSpec_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires on every reactivation, including return from a modal search dialog, so
        ' focus goes back to txtBuyer each time unless the grid is being edited.
        If Not Me.ActiveControl Is grdDetails Then txtBuyer.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Tab in the spec type combo jumps to the color list. The handlers below chain focus
    ''' on Enter: colors, sizes, process, embroidery, print, bleach, then txtNominated; and source,
    ''' date, unit, allowance, same color, remarks, then btnInsert.
    ''' </summary>
    Private Sub cboSpecType_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSpecType.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            lstColors.Focus()
        End If
    End Sub

    Private Sub lstColors_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstColors.KeyDown
        ' The color and size lists need Ctrl+Enter to move on; Modifiers must equal Control
        ' exactly, so plain Enter or Ctrl+Shift+Enter leaves focus in the list.
        If e.KeyCode = Keys.Enter And e.Modifiers = Keys.Control Then
            lstSize.Focus()
        End If
    End Sub

    Private Sub lstSize_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstSize.KeyDown
        If e.KeyCode = Keys.Enter And e.Modifiers = Keys.Control Then
            chkProcess.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles both the check box and its text box, so Enter from either one moves to the next
    ''' option; the following option handlers work the same way.
    ''' </summary>
    Private Sub chkProcess_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkProcess.KeyDown, txtProcessText.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkEmb.Focus()
        End If
    End Sub

    Private Sub cboSource_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSource.KeyDown
        If e.KeyCode = Keys.Enter Then
            DtReqDt.Focus()
        End If
    End Sub

    Private Sub DtReqDt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtReqDt.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboUnit.Focus()
        End If
    End Sub

    Private Sub cboUnit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboUnit.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtAllow.Focus()
        End If
    End Sub

    Private Sub txtAllow_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAllow.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkSameColor.Focus()
        End If
    End Sub

    Private Sub txtRemarks_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemarks.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnInsert.Focus()
        End If
    End Sub

    Private Sub chkEmb_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkEmb.KeyDown, txtEmbText.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkPrint.Focus()
        End If
    End Sub

    Private Sub chkPrint_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPrint.KeyDown, txtPrintText.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkBleach.Focus()
        End If
    End Sub

    Private Sub chkBleach_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkBleach.KeyDown, txtBleachText.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNominated.Focus()
        End If
    End Sub

    Private Sub chkSameColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSameColor.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRemarks.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies items from an earlier order into an empty grid as a repeat. It acts only in "New"
    ''' mode, only while no repeat order has been chosen, and only when the grid has no rows yet.
    ''' </summary>
    Private Sub txtRepeat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRepeat.KeyDown
        If OpType <> "New" Then Exit Sub
        If Val(txtRepeat.Tag) > 0 Then Exit Sub
        If grdDetails.MaxRows > 0 Then
            MsgBox("Already Some Items Inserted in the List,Cannot be Repeated", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim objGsearch As New clsGblSearch
        Dim objOrder As New clsGblSearch.IPONO
        Dim StrCond As String
        ' The wait cursor is set before the key test and reset at the end, whatever key was
        ' pressed.
        Cursor.Current = Cursors.WaitCursor
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' Example with company 4: "1=1" becomes "1=1 and CompanyId=4", then gains " and ", the
            ' assorted/fabspec and cancelled filters, and finally a leading " and ", giving " and
            ' 1=1 and CompanyId=4 and  Assorted='Y' and FabSpec='Y' and Cancelled='N'". The string
            ' is never empty, so both Len tests always pass.
            StrCond = "1=1"
            ' The company filter comes from txtCompany.Tag.
            If Val(txtCompany.Tag) > 0 Then
                StrCond = StrCond & " and CompanyId=" & Val(txtCompany.Tag)
            End If
            If Len(StrCond) > 0 Then
                StrCond = StrCond & " and "
            End If
            StrCond = StrCond & " Assorted='Y' and FabSpec='Y'"
            StrCond = StrCond & " and Cancelled='N'"
            If Len(StrCond) > 0 Then
                StrCond = " and " & StrCond
            End If

            objOrder = New clsGblSearch.IPONO
            objOrder = objGsearch.IPOHelp("", StrCond, True, False, False, 1)
            If objOrder.Ret = True Then
                ' The box shows order number and style joined by "/", while Tag keeps the numeric
                ' order id used below.
                txtRepeat.Text = objOrder.Ipono & "/" & objOrder.Style
                txtRepeat.Tag = Val(objOrder.Orderid)
                ' Both the current order in txtOrderNo.Tag and the chosen order must have ids;
                ' otherwise the choice is undone and nothing is copied.
                If Val(txtOrderNo.Tag) = 0 Or Val(txtRepeat.Tag) = 0 Then
                    MsgBox("Please Select Order Properly", MsgBoxStyle.Information, Me.Text)
                    txtRepeat.Text = ""
                    txtRepeat.Tag = ""
                    Exit Sub
                End If
            Else
                ' A cancelled search ends here, because the repeat id was still unset on entry.
                If Val(txtOrderNo.Tag) = 0 Or Val(txtRepeat.Tag) = 0 Then
                    Exit Sub
                End If
            End If


            ' chkRep chooses between ExactFabSpec and RepFabSpec, each given the current order id
            ' first and the source order id second; the advisory message appears only when the
            ' call returns True.
            If chkRep.Checked Then
                Dim BlnRet As Boolean
                BlnRet = ExactFabSpec(Val(txtOrderNo.Tag), Val(txtRepeat.Tag))
                If BlnRet Then
                    MsgBox("If Color and Size will match Items Only to be Repeated," & vbCrLf & vbCrLf & " Pls Check It Out Repeat Items are Correctly Loaded,Recommended", MsgBoxStyle.Information, Me.Text)
                End If
            Else
                Dim BlnRet As Boolean
                BlnRet = RepFabSpec(Val(txtOrderNo.Tag), Val(txtRepeat.Tag))
                If BlnRet Then
                    MsgBox("If U r adding any Item by Specific Combination It will taken all Color or Size wise only," & vbCrLf & vbCrLf & " Pls Check It Out Repeat Items are Correctly Loaded,Recommended", MsgBoxStyle.Information, Me.Text)
                End If
            End If

        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Asks the service's ColorSizeRet for an order's colors or sizes, re-parses the returned
    ''' node's OuterXml into a fresh XmlDocument and converts it with cnvtToDs. The result is stored
    ''' in the shared DS variable as well as returned, so each call replaces what DS held before.
    ''' </summary>
    Function GetColorSizeDircect(ByVal LngOrderid As Long, ByVal Strtype As String, ByVal Strcond As String) As DataSet
        Dim objMarket As New WovenServ.WovenService
        Dim XmlDoc As New XmlDocument
        XmlDoc.LoadXml(objMarket.ColorSizeRet(LngOrderid, Strtype, Strcond).OuterXml)
        DS = New DataSet
        DS = cnvtToDs(XmlDoc)
        Return DS
    End Function
End Class
