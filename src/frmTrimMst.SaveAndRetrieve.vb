' Runs a Windows Forms master screen for trim, pack and other items. The form starts in New mode,
' fills lookups on Enter or F2, validates the entries, sends them as one DataSet row to
' WovenService.bTrimSave, and loads an existing item by code for edit or delete. Form-level state
' ties the handlers together: Optype picks the New, Edit or Delete behaviour, and Ittype holds the
' item-type letter set by the option buttons. Each lookup box keeps its chosen id in Tag, where
' zero or empty means nothing is chosen. Function keys act only while their toolbar buttons are
' visible, so the toolbar state set by Load, Init and Retrieve also decides which shortcuts work.
Imports System.Data.SqlClient
Imports Target.WovenServ
Partial Public Class frmTrimMst
    Inherits System.Windows.Forms.Form

#Region "Form Loads"

    ''' <summary>
    ''' Puts the form into New mode with its fields enabled. It then uses any type and content
    ''' preset in the shared LngPTypeid/StrPType and lngPContId/StrPContent values, and zeroes each
    ''' id afterwards so a later load does not pick it up again.
    ''' </summary>
    Private Sub frmTrimMst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GuIdentity = "T"
        ' Show comes first so that the closing Focus call acts on a visible control.
        Me.Show()
        Optype = "New"
        ToolbarWhenAdd(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = True
        Call clear()
        Call UnitsAdd()
        ena_Dis(True)
        chkActive.Checked = True
        ' clear re-enables TxtItemcode and ena_Dis(True) enables it again, so it stays disabled
        ' only because this line runs after both; in New mode the code is built from the service
        ' reply in Save.
        TxtItemcode.Enabled = False
        If Val(LngPTypeid) > 0 Then
            Txtitem.Tag = Val(LngPTypeid)
            Txtitem.Text = Trim(StrPType)
            LngPTypeid = 0
        End If
        If lngPContId > 0 Then
            TxtContent.Tag = Val(lngPContId)
            TxtContent.Text = Trim(StrPContent)
            lngPContId = 0
        End If
        SelectType = ""
        ' Button 9 is shown during setup and hidden before focus moves, so the F7 shortcut is
        ' inactive once loading ends.
        tbrGeneral.Buttons(9).Visible = False
        txtcatgory.Focus()
    End Sub
    ''' <summary>
    ''' Maps keys to toolbar buttons by index (F1 to 0, F3 to 1, F5 to 5, F6 to 2, F7 to 9, F8 to 7,
    ''' F9 to 4, F2 to 8) and calls the same click handler, but only for visible buttons, so a
    ''' hidden button also silences its key. Enter is turned into Tab, and Escape only sets the
    ''' shared Cancel flag.
    ''' </summary>
    Private Sub frmTrimMst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            If tbrGeneral.Buttons(0).Visible Then Call tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0)))
        End If
        If e.KeyCode = Keys.F3 Then
            If tbrGeneral.Buttons(1).Visible Then Call tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1)))
        End If
        If e.KeyCode = Keys.F5 Then
            If tbrGeneral.Buttons(5).Visible Then Call tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5)))
        End If
        If e.KeyCode = Keys.F6 Then
            If tbrGeneral.Buttons(2).Visible Then Call tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2)))
        End If
        If e.KeyCode = Keys.F7 Then
            If tbrGeneral.Buttons(9).Visible Then Call tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9)))
        End If
        If e.KeyCode = Keys.F8 Then
            If tbrGeneral.Buttons(7).Visible Then Call tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7)))
        End If
        If e.KeyCode = Keys.F9 Then
            If tbrGeneral.Buttons(4).Visible Then Call tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4)))
        End If
        If e.KeyCode = Keys.F2 Then
            If tbrGeneral.Buttons(8).Visible Then Call tbrGeneral_ButtonClick(sender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8)))
        End If
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
        If e.KeyCode = Keys.Escape Then
            Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Enter walks from the primary unit to the secondary unit, and from there to the divide box.
    ''' </summary>
    Private Sub cboUnitP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboUnitP.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboUnitS.Focus()
        End If
    End Sub
    Private Sub cboUnitS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboUnitS.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDivide.Focus()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Returns the form to its idle state: no operation type, the toolbar reset through
    ''' ToolbarWhenLoad, fields cleared and entry fields disabled. Save calls it after an Edit or
    ''' Delete succeeds, or after a New save when the user declines to continue.
    ''' </summary>
    Public Function Init()
        Optype = ""
        CboLevel.SelectedIndex = 0
        LabelTrackChanges.Tag = ""
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = True
        Call clear()
        Call ena_Dis(False)
        txtcatgory.Focus()
    End Function
#Region "Keydowns"
    ''' <summary>
    ''' Opens the item-type search on Enter or F2 with the typed text and the current Ittype, then
    ''' stores the chosen name in Text and its id in Tag. A positive Tag blocks further searches
    ''' until KeyUp clears it, which happens once the box is emptied.
    ''' </summary>
    Private Sub Txtitem_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtitem.KeyDown
        If Val(Txtitem.Tag) > 0 Then Exit Sub
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Dim Ret As clsGblSearch.ItemType
            Ret = New clsGblSearch.ItemType
            Ret = ClsObj.ItemTypeMaster(Trim(Txtitem.Text), True, Ittype, True)
            Txtitem.Text = Trim(Ret.Type)
            Txtitem.Tag = Val(Ret.TypeId)
            Ret = New clsGblSearch.ItemType
            TxtContent.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Follows the item-type lookup pattern, but always passes "T" instead of Ittype and stores the
    ''' id in Tag as trimmed text; Val still reads it back as a number elsewhere.
    ''' </summary>
    Private Sub TxtContent_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtContent.KeyDown
        If Val(TxtContent.Tag) > 0 Then Exit Sub
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Dim Ret As New clsGblSearch.ContentType
            Ret = ClsObj.ContentMaster(Trim(TxtContent.Text), True, "T", True)
            TxtContent.Text = Trim(Ret.Content)
            TxtContent.Tag = Trim(Ret.ContentId)
            Ret = New clsGblSearch.ContentType
            TxtItemcode.Focus()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Copies the control's tooltip text into the status label; moving the mouse over the bare form
    ''' clears it again.
    ''' </summary>
    Public Sub SetFocus(ByVal sen As Object)
        LblTooltip.Text = ToolTip1.GetToolTip(sen)
    End Sub
    ''' <summary>
    ''' Selecting trims sets Ittype to T, which chooses the TrimCode parameter in Save and is
    ''' written as ItemType, and highlights the chosen option green with the others navy. The pack
    ''' (P) and others (O) handlers below follow the same scheme.
    ''' </summary>
    Private Sub OptTrims_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If OptTrims.Checked = True Then
            Ittype = "T"
            OptTrims.ForeColor = Color.Green
            optPack.ForeColor = Color.Navy
            OptOthers.ForeColor = Color.Navy
            SelectType = ""
        End If
    End Sub
    Private Sub OptTrims_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OptTrims.MouseMove
        Call SetFocus(sender)
    End Sub
    Private Sub optPack_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles optPack.MouseMove
        Call SetFocus(sender)
    End Sub
    Private Sub OptOthers_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OptOthers.MouseMove
        Call SetFocus(sender)
    End Sub
    Private Sub txtUserCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.GotFocus
        ' The user-code box gets a pale tint while focused; RGB yields an OLE colour that
        ' ColorTranslator converts.
        txtUserCode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
        Call SetFocus(sender)
    End Sub
    Private Sub txtitemdesc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtitemdesc.GotFocus
        Call SetFocus(sender)
    End Sub
    Private Sub txtSize_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSize.GotFocus
        SetFocus(sender)
    End Sub
    Private Sub txtStyle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStyle.GotFocus
        SetFocus(sender)
    End Sub
    Private Sub txtColor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColor.GotFocus
        SetFocus(sender)
    End Sub
    Private Sub txtRate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRate.GotFocus
        Call SetFocus(sender)
    End Sub
    Private Sub txtOptStock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOpStock.GotFocus
        Call SetFocus(sender)
    End Sub
    Private Sub txtStock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStock.GotFocus
        Call SetFocus(sender)
    End Sub
    Private Sub cboUnitP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnitP.GotFocus
        Call SetFocus(sender)
    End Sub
    Private Sub cboUnitS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnitS.GotFocus
        Call SetFocus(sender)
    End Sub
    Private Sub txtDivide_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDivide.GotFocus
        Call SetFocus(sender)
    End Sub
    Private Sub chkActive_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkActive.GotFocus
        Call SetFocus(sender)
    End Sub
    Private Sub frmTrimMst_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        LblTooltip.Text = ""
    End Sub
#Region "KeyUp "
    ''' <summary>
    ''' Emptying the box resets Tag, which re-arms the Enter/F2 search in Txtitem_KeyDown; the
    ''' content box works the same way.
    ''' </summary>
    Private Sub Txtitem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtitem.KeyUp
        If Len(Txtitem.Text) = 0 Then
            Txtitem.Tag = ""
        End If
    End Sub
    Private Sub TxtContent_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtContent.KeyUp
        If Len(TxtContent.Text) = 0 Then
            TxtContent.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Emptying the code box drops the loaded id, so Retrieve, which exits while Tag is positive,
    ''' can look up another code.
    ''' </summary>
    Private Sub TxtItemcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItemcode.KeyUp
        If Len(TxtItemcode.Text) = 0 Then
            TxtItemcode.Tag = ""
        End If
    End Sub
#End Region
#Region "Clear/Enable/Disable"
    ''' <summary>
    ''' Resets every entry field and its Tag id to empty or zero, sets both units to Nos, selects
    ''' trims, ticks chkActivee, clears blnExist and starts a fresh ItDs. It also re-enables
    ''' TxtItemcode, so any caller that wants it locked must disable it afterwards, as Load does.
    ''' </summary>
    Private Sub clear()
        Txtitem.Clear()
        Txtitem.Tag = ""
        TxtContent.Clear()
        TxtContent.Tag = ""
        TxtItemcode.Clear()
        TxtItemcode.Tag = ""
        TxtItemcode.Enabled = True
        txtitemdesc.Clear()
        txtUserCode.Clear()
        txtUserCode.Tag = ""
        txtSize.Clear()
        txtColor.Clear()
        txtStyle.Clear()
        txtRate.Clear()
        txtOpStock.Clear()
        TxtGradeA.Clear()
        TxtGradeB.Clear()
        txtStock.Clear()
        txtDivide.Clear()
        CboLevel.SelectedIndex = 0
        cboUnitP.Text = "Nos"
        cboUnitS.Text = "Nos"
        chkActive.Checked = False
        OptTrims.Checked = True
        OptTrims.ForeColor = Color.Green
        optPack.ForeColor = Color.Navy
        OptOthers.ForeColor = Color.Navy
        txtitemdesc.Text = ""
        TxtItemcode.Text = ""
        txtRate.Text = ""
        txtOpStock.Text = ""
        txtCurrency.Text = ""
        txtUOM.Text = ""
        txtUOM.Tag = 0
        txtRateUOM.Text = ""
        txtRateUOM.Tag = 0
        chkActivee.Checked = True
        txtcatgory.Text = ""
        txtcatgory.Tag = 0
        blnExist = False
        ItDs = New DataSet
    End Sub
    ''' <summary>
    ''' Enables or disables the description, code, rate, opening stock, currency, UOM, rate UOM and
    ''' category boxes together; the item-type, content and unit controls keep their current state.
    ''' </summary>
    Private Sub ena_Dis(ByVal ena As Boolean)
        txtitemdesc.Enabled = ena
        TxtItemcode.Enabled = ena
        txtRate.Enabled = ena
        txtOpStock.Enabled = ena
        txtCurrency.Enabled = ena
        txtUOM.Enabled = ena
        txtRateUOM.Enabled = ena
        txtcatgory.Enabled = ena
    End Sub
#End Region
#Region "Save/Valid_ToSave"
    ''' <summary>
    ''' Builds one tblItemMst row inside an ItemMaster DataSet, sends it as XML through bTrimSave
    ''' and reads the string reply. On success it saves history, shows a message, reloads units,
    ''' then either stays in New mode or resets through Init.
    ''' </summary>
    Private Sub Save()
        Dim usercode As String
        ' Valid_ToSave returns True when a check fails, so True stops the save here.
        If Valid_ToSave() = True Then Exit Sub
        ' Only New records get the company parameter appended to txtUserCode. In other modes
        ' usercode stays Nothing, Len gives 0, and the later Left calls leave the text unchanged.
        If Optype = "New" Then
            Dim code As String
            Select Case Ittype
                Case "T"
                    code = "TrimCode"
                Case "P"
                    code = "PackCode"
                Case "O"
                    code = "OtherCode"
            End Select
            ' The parameter name follows Ittype and is read for the current company id; e.g. box
            ' text "TR" and parameter value "-" make the box "TR-".
            usercode = Trim(gblParameterValue(code, Val(gblCompDet.CompanyId)))
            txtUserCode.Text = Trim(txtUserCode.Text) & Trim(usercode)
        End If
        ItDt = New DataTable("tblItemMst")
        ItDs = New DataSet("ItemMaster")
        With ItDt
            .Columns.Add("Optype", Type.GetType("System.String"))
            .Columns.Add("TrimId", Type.GetType("System.Int32"))
            .Columns.Add("TypeId", Type.GetType("System.Int32"))
            .Columns.Add("ContentId", Type.GetType("System.Int32"))
            .Columns.Add("ItemCode", Type.GetType("System.String"))
            .Columns.Add("UserCode", Type.GetType("System.String"))
            .Columns.Add("ItemDesc", Type.GetType("System.String"))
            .Columns.Add("ItSize", Type.GetType("System.String"))
            .Columns.Add("ItColor", Type.GetType("System.String"))
            .Columns.Add("ItStyle", Type.GetType("System.String"))
            .Columns.Add("ItemType", Type.GetType("System.String"))
            .Columns.Add("Unit", Type.GetType("System.String"))
            .Columns.Add("SecUnit", Type.GetType("System.String"))
            .Columns.Add("ConvCalc", Type.GetType("System.Int32"))
            .Columns.Add("StockReq", Type.GetType("System.String"))
            .Columns.Add("Rate", Type.GetType("System.Double"))
            .Columns.Add("OpStock", Type.GetType("System.Double"))
            .Columns.Add("OpStockA", Type.GetType("System.Double"))
            .Columns.Add("OpStockB", Type.GetType("System.Double"))
            .Columns.Add("StockQty", Type.GetType("System.Double"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("UOMID", Type.GetType("System.Int32"))
            .Columns.Add("RateUOMID", Type.GetType("System.Int32"))
            .Columns.Add("CatId", Type.GetType("System.Int32"))
            .Columns.Add("Currency", Type.GetType("System.String"))
            ' Only the id, code, description, type, rate, opening stock, active flag, UOM ids,
            ' currency and category come from the form. TypeId, ContentId, UserCode, size, colour,
            ' style, units and stock columns go out as fixed zeros or empty strings.
            ItDr = .NewRow()
            ItDr("Optype") = Optype
            ' TrimId is 0 in New mode after clear, and the loaded id after a Retrieve.
            ItDr("TrimId") = Val(TxtItemcode.Tag)
            ItDr("TypeId") = 0
            ItDr("ContentId") = 0
            ItDr("ItemCode") = Trim(TxtItemcode.Text)
            ItDr("UserCode") = ""
            ItDr("ItemDesc") = Trim(txtitemdesc.Text)
            ItDr("ItSize") = ""
            ItDr("ItColor") = ""
            ItDr("ItStyle") = ""
            ItDr("ItemType") = Trim(Ittype)
            ItDr("Unit") = ""
            ItDr("SecUnit") = ""
            ItDr("ConvCalc") = 0
            ItDr("StockReq") = ""
            ' Rate is rounded to three decimals, e.g. 12.34567 becomes 12.346. Val reads only
            ' leading numeric text, so "12.5abc" gives 12.5 and non-numeric text gives 0.
            ItDr("Rate") = Math.Round(Val(txtRate.Text), 3)
            ItDr("OpStock") = Val(txtOpStock.Text)
            ItDr("OpStockA") = 0
            ItDr("OpStockB") = 0
            ItDr("StockQty") = 0
            ' The saved flag comes from chkActivee, not chkActive, stored as Y or N.
            ItDr("Active") = IIf(chkActivee.Checked = True, "Y", "N")
            ItDr("UOMID") = Val(txtUOM.Tag)
            ItDr("RateUOMID") = Val(txtRateUOM.Tag)
            ItDr("Currency") = Trim(txtCurrency.Text)
            ItDr("CatId") = Val(txtcatgory.Tag)
            .Rows.Add(ItDr)
            ItDs.Tables.Add(ItDt)
        End With
        Me.Cursor = Cursors.WaitCursor
        Dim objWov As WovenService = New WovenService()
        Try
            ' GetXMLDoc turns the DataSet into the XML passed to the service; the reply string is
            ' either a numeric id or a message.
            strReturn = objWov.bTrimSave(GetXMLDoc(ItDs))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' On an exception the appended parameter is cut off again so that a retry does not
            ' append it twice, e.g. "TR-" goes back to "TR".
            txtUserCode.Text = Microsoft.VisualBasic.Left(txtUserCode.Text, Len(txtUserCode.Text) - Len(usercode))
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            objWov.Dispose()
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        ' A numeric reply builds the shown item code from the user-code text and the number, e.g.
        ' "TR-" and "57" give "TR-57".
        If Val(strReturn) <> 0 Then
            TxtItemcode.Text = Trim(txtUserCode.Text) & Val(strReturn)
        End If
        ' Any non-empty reply that Val reads as zero, including "0" itself, is shown as an error
        ' and only the appended prefix is removed. An empty reply takes the success path.
        If Trim(strReturn) <> "" And Val(strReturn) = 0 Then
            MsgBox(strReturn, MsgBoxStyle.Critical, Me.Text)
            txtUserCode.Text = Microsoft.VisualBasic.Left(txtUserCode.Text, Len(txtUserCode.Text) - Len(usercode))
            objWov.Dispose()
        Else
            ' History is saved before the confirmation message and before any reset, so it still
            ' sees the current form values.
            Call HistorySave()
            Select Case Optype
                Case "New"
                    MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Case "Edit"
                    MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Case "Delete"
                    MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Case Else
            End Select
            UnitsAdd()
            objWov.Dispose()
            If Optype = "New" Then
                ' Continuing in New mode strips the appended parameter so the next Save can add it
                ' exactly once; declining resets the form through Init.
                If MsgBox("Do U Want to Continue in Same Mode ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    txtUserCode.Text = Microsoft.VisualBasic.Left(txtUserCode.Text, Len(txtUserCode.Text) - Len(usercode))
                Else
                    Init()
                End If
            Else
                Init()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the entries cannot be saved, after showing a message and focusing the
    ''' offending field; False lets Save go on. Checks run in order: outside New mode an item must
    ''' be loaded, the description must be present, a positive rate needs a rate UOM, a UOM is
    ''' needed when its box is empty, and a rate UOM is needed in every case.
    ''' </summary>
    Public Function Valid_ToSave() As Boolean
        Valid_ToSave = False
        If Optype <> "New" Then
            If Val(TxtItemcode.Tag) = 0 Then
                MsgBox("Please Select Item", MsgBoxStyle.Information, Me.Text)
                ShowError(Txtitem, "Please Select Item")
                Valid_ToSave = True
                Txtitem.Focus()
                Exit Function
            End If
        End If
        ' An empty description skips all later checks through the Else branch rather than Exit
        ' Function.
        If Len(txtitemdesc.Text) = 0 Then
            MsgBox("Please Enter Item Desc", MsgBoxStyle.Information, Me.Text)
            ShowError(txtitemdesc, "Please Enter Item Desc")
            Valid_ToSave = True
            txtitemdesc.Focus()
        Else
            If Val(txtRate.Text) > 0 Then
                If Val(txtRateUOM.Tag) = 0 Then
                    MsgBox("Please Select the RateUOM", MsgBoxStyle.Critical, Me.Text)
                    ShowError(txtRateUOM, "Please Select the RateUOM")
                    Valid_ToSave = True
                    txtRateUOM.Focus()
                    Exit Function
                End If
            End If
            ' This check fails only when the UOM box text is empty and no UOM id is stored as
            ' well.
            If Len(txtUOM.Text) = 0 Then
                If Val(txtUOM.Tag) = 0 Then
                    MsgBox("Please Select UOM", MsgBoxStyle.Information, Me.Text)
                    Valid_ToSave = True
                    txtUOM.Focus()
                    Exit Function
                End If
            End If
            ' Repeats the rate UOM requirement whatever the rate, so a zero rate still needs a
            ' rate UOM; the earlier check only adds the critical message and error marker for
            ' positive rates.
            If Val(txtRateUOM.Tag) = 0 Then
                MsgBox("Please Select RateUOM", MsgBoxStyle.Information, Me.Text)
                Valid_ToSave = True
                txtRateUOM.Focus()
            ElseIf Val(TxtContent.Tag) = 0 Then
                TxtContent.Tag = 1
            End If
        End If
    End Function
#End Region
    Private Sub optPack_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If optPack.Checked = True Then
            Ittype = "P"
            OptTrims.ForeColor = Color.Navy
            optPack.ForeColor = Color.Green
            OptOthers.ForeColor = Color.Navy
            SelectType = ""
        End If
    End Sub
    Private Sub OptOthers_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If OptOthers.Checked = True Then
            Ittype = "O"
            OptTrims.ForeColor = Color.Navy
            optPack.ForeColor = Color.Navy
            OptOthers.ForeColor = Color.Green
            SelectType = ""
        End If
    End Sub
#Region "Reteive"
    ''' <summary>
    ''' Looks up an existing item by the typed code and fills the form from the result. It does
    ''' nothing in New mode or while an item id is loaded. On a hit it loads the details, switches
    ''' the toolbar for edit or delete, and locks the code boxes. Hit or miss, button 9 is hidden
    ''' and the entry fields are disabled.
    ''' </summary>
    Private Sub Retrieve()
        If Optype = "New" Then Exit Sub
        If Val(TxtItemcode.Tag) > 0 Then Exit Sub
        Dim Str As String
        Dim Cls As New clsGblSearch
        Dim Ret As New clsGblSearch.TrimCodeType
        ' The filter fragment follows the checked option button, not Ittype. Str starts as
        ' Nothing, so concatenation yields just the fragment, e.g. " and T.ItemType='P'".
        If OptTrims.Checked = True Then
            Str += " and T.ItemType='T'"
        ElseIf optPack.Checked = True Then
            Str += " and T.ItemType='P'"
        Else
            Str += " and T.ItemType='O'"
        End If
        Ret = Cls.TrimITemCodee(Trim(TxtItemcode.Text), Str, 1, chkActivee.Checked, "M")
        If Ret.Ret = True Then
            txtitemdesc.Text = Trim(Ret.TrimDesc)
            TxtItemcode.Text = Trim(Ret.ItemCode)
            TxtItemcode.Tag = Val(Ret.TrimID)
            txtRate.Text = Val(Ret.Rate)
            txtOpStock.Text = Val(Ret.Stock)
            txtCurrency.Text = Trim(Ret.Currency)
            txtUOM.Text = Trim(Ret.UOM)
            txtUOM.Tag = Val(Ret.UOMID)
            txtRateUOM.Text = Trim(Ret.RateUOM)
            txtRateUOM.Tag = Val(Ret.RateUOMID)
            txtcatgory.Text = Trim(Ret.CatDesc)
            txtcatgory.Tag = Val(Ret.catId)
            GetTrimDetails(CLng(Val(TxtItemcode.Tag)))
            ToolbarWhenEditOrDelete(tbrGeneral)
            ' When Check4Del returns True for this id, button 2 is hidden, which also turns off
            ' the F6 shortcut.
            Dim Delete As Boolean = Check4Del("MstVTrimMst", CInt(Val(TxtItemcode.Tag)))
            If Delete = True Then tbrGeneral.Buttons(2).Visible = False
            ' Read-only code boxes keep the shown code matched to the id held in Tag.
            TxtItemcode.ReadOnly = True
            txtUserCode.ReadOnly = True
        End If
        tbrGeneral.Buttons(9).Visible = False
        ena_Dis(False)
    End Sub
    ''' <summary>
    ''' Enter or F2 in the code box calls Retrieve, whose own guards decide whether a lookup runs.
    ''' </summary>
    Private Sub TxtItemcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItemcode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Call Retrieve()
        End If
    End Sub
#End Region
End Class
