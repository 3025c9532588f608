' Provides the lookup and entry helpers for the trim specification form. Pressing F2 in a field,
' or clicking its label, opens a clsGblSearch dialog; the label handlers build an F2 KeyEventArgs
' and call the field's KeyDown handler. The chosen record's text fills the field and its id goes
' into the field's Tag. Paired KeyUp handlers blank the Tag once the text is emptied, and several
' KeyDown handlers refuse to reopen a lookup while the Tag holds an id above zero, so the Tag is
' the shared state that marks a selected master record. Delete and GetTrimid call the WovenService
' web service, the first to remove the specification named in txtIpono and the second to create a
' trim item master row and read back its id.
Partial Public Class FrmTrimSpecification
    Inherits System.Windows.Forms.Form

#Region "Standerd Function "
#Region "Delete "
    Private Sub Delete()
        Dim intI As Integer
        ' Any grid row whose first column reads Close blocks the whole delete, and the message
        ' gives that row's 1-based number; the scan stops at the first such row.
        With grdTrimDetails
            For intI = 1 To .MaxRows
                .Row = intI
                .Col = 1
                If Trim(.Text) = "Close" Then
                    MsgBox("Po raised for this Item or Request Received for this Item,Can't Delete - Row No=" & intI, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            Next
        End With
        Dim clsweb As New WovenServ.WovenService
        Dim StrH As String
        ' The service replies with an empty string on success and with error text otherwise; only
        ' an empty or all-blank reply, tested after Trim, leads to the history save, form reset
        ' and toolbar reset.
        StrH = clsweb.TrimSpecDel(txtIpono.Text)
        If Len(Trim(StrH)) = 0 Then
            HistorySave()
            MsgBox("Records Deleted", MsgBoxStyle.Information, Me.Text)
            Call Init()
            ToolbarWhenLoad(tbrGeneral)
            ' After a successful delete the cursor goes back to the buyer box, ready for the next
            ' specification.
            TxtBuyer.Focus()
        Else
            MsgBox(StrH, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
    End Sub
#End Region
#Region "Autogenerate"
    Private Sub txtContent_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcurrency.KeyUp
        ' Emptying the currency box also clears the stored currency id, so an emptied box is not
        ' saved with the previous selection's id.
        If Len(txtcurrency.Text) = 0 Then txtcurrency.Tag = ""
    End Sub
    ''' <summary>
    ''' Creates one trim item master record through bTrimSave and returns the id parsed from the
    ''' reply, or 0 when the call throws or the reply has neither accepted prefix.
    ''' </summary>
    Function GetTrimid(ByVal IntTypeId As Long, ByVal IntContentId As Long, ByVal StrTrimDes As String, ByVal StrTrimSize As String, ByVal StrTrimColor As String, ByVal StrTrimStyle As String, ByVal StrTrimUnit As String, ByVal StrTrimtype As String) As Long
        Dim dtlMaster As New DataTable
        Dim drowMaster As DataRow
        Dim dsInsert As New DataSet
        ' The table and DataSet names become element names in the XML that GetXMLDoc builds, so
        ' renaming them changes the document the service receives.
        dtlMaster = New DataTable("tblItemMst")
        dsInsert = New DataSet("ItemMaster")
        With dtlMaster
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
            .Columns.Add("StockQty", Type.GetType("System.Double"))
            .Columns.Add("Active", Type.GetType("System.String"))
            ' Exactly one row is added, with Optype New and TrimId 0, and the caller's
            ' description, size, colour, style, type and unit trimmed.
            drowMaster = dtlMaster.NewRow
            drowMaster("Optype") = "New"
            drowMaster("TrimId") = 0
            drowMaster("TypeId") = Val(IntTypeId)
            drowMaster("ContentId") = Val(IntContentId)
            drowMaster("ItemCode") = ""
            drowMaster("UserCode") = "Abc"
            drowMaster("ItemDesc") = Trim(StrTrimDes)
            drowMaster("ItSize") = Trim(StrTrimSize)
            drowMaster("ItColor") = Trim(StrTrimColor)
            drowMaster("ItStyle") = Trim(StrTrimStyle)
            drowMaster("ItemType") = Trim(StrTrimtype)
            drowMaster("Unit") = Trim(StrTrimUnit)
            drowMaster("SecUnit") = ""
            drowMaster("ConvCalc") = 0
            drowMaster("StockReq") = "O"
            drowMaster("Rate") = 0
            drowMaster("OpStock") = 0
            drowMaster("StockQty") = 0
            drowMaster("Active") = "Y"
            dtlMaster.Rows.Add(drowMaster)
            dsInsert.Tables.Add(dtlMaster)

            Dim StrMess As String
            Me.Cursor = Cursors.WaitCursor
            Dim objWeb As New WovenServ.WovenService
            Try
                ' Any exception from the call resets the cursor, shows the message and jumps to
                ' FuncExit, so the function returns its default of 0.
                StrMess = objWeb.bTrimSave(GetXMLDoc(dsInsert))
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                GoTo FuncExit
            End Try
            Me.Cursor = Cursors.Default
            ' The raw reply is shown to the user whenever the call returns, before it is parsed.
            MsgBox(StrMess)
            ' A reply starting with OK or EX, in any letter case, carries the id after its first
            ' two characters: OK125 gives 125 and EX40 gives 40. Val stops at the first
            ' non-numeric character, so OK125;x still gives 125. Any other reply leaves the result
            ' at 0.
            If UCase(Microsoft.VisualBasic.Left(StrMess, 2)) = "OK" Or UCase(Microsoft.VisualBasic.Left(StrMess, 2)) = "EX" Then
                GetTrimid = Val(Microsoft.VisualBasic.Mid(StrMess, 3))
            End If
            objWeb.Dispose()
        End With
FuncExit:
    End Function
#End Region
    ''' <summary>
    ''' Collects the leading run of non-digit characters of StrUserCode, then removes StrParaCode
    ''' from its end when the run ends with it. For ABCX12 with X, the run is ABCX and the result
    ''' ABC; for 12AB the loop stops at once and nothing is collected.
    ''' </summary>
    Private Function GetUserCode(ByVal StrUserCode As String, ByVal StrParaCode As String) As String
        Dim intI As Integer
        Dim StrUCode As String
        Try
            For intI = 1 To Len(StrUserCode)
                If IsNumeric(Mid(StrUserCode, intI, 1)) = True Then Exit For
                StrUCode = StrUCode & Mid(StrUserCode, intI, 1)
            Next
            If Len(StrParaCode) > 0 And Len(StrUCode) > 0 Then
                ' When the run equals StrParaCode exactly, Left with length zero leaves an empty
                ' result.
                If Microsoft.VisualBasic.Right(StrUCode, Len(StrParaCode)) = StrParaCode Then StrUCode = Microsoft.VisualBasic.Left(StrUCode, Len(StrUCode) - Len(StrParaCode))
            End If
            GetUserCode = StrUCode
        Catch ex As Exception
        End Try
    End Function
#Region "Help"
    Private Sub txtSupplier_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplier.KeyDown
        ' The supplier lookup opens on any key, not only F2, but only while the Tag holds no
        ' supplier id; once a supplier is chosen, typing does nothing until the box is emptied and
        ' KeyUp clears the Tag.
        If Val(txtSupplier.Tag) > 0 Then Exit Sub
        Call SupplierHelp()
    End Sub
    Private Sub txtSupplier_KeyUp1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplier.KeyUp
        If Len(txtSupplier.Text) = 0 Then txtSupplier.Tag = ""
    End Sub

    Private Sub Label23_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click
        ' Passes an F2 event into the KeyDown path so that clicking the label behaves like
        ' pressing F2 in the box.
        Dim k As New Windows.Forms.KeyEventArgs(Keys.F2)
        txtSupplier_KeyDown1(sender, k)
    End Sub
    Private Sub txtItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged

    End Sub
    Private Sub CompanyHelp()
        Dim objGblSearch As New clsGblSearch
        Dim Company As New clsGblSearch.CompanyType
        Company.Ret = False
        ' The empty argument opens the company search with no preset text; the label changes only
        ' when the dialog reports a selection through Ret.
        Company = objGblSearch.CompanyHelp("")
        If Company.Ret = True Then
            lblCompany.Text = Trim(Company.Company)
            lblCompany.Tag = Val(Company.CompanyId)

        End If
    End Sub
    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Dim k As New KeyEventArgs(Keys.F2)
        TxtBuyer_KeyDown(sender, k)
    End Sub
    Private Sub TxtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.GotFocus
        ' Tints the box pale green when it gains focus; RGB builds an OLE colour value that
        ' FromOle converts to a Color.
        TxtBuyer.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtIpono_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpono.GotFocus
        txtIpono.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        ' Acts as a toggle: with a company id stored, a click drops it and shows the all-companies
        ' caption with an empty Tag; with none stored, it opens the company lookup.
        If Not Val(lblCompany.Tag) = 0 Then
            lblCompany.Text = ""
            lblCompany.Tag = ""
            lblCompany.Text = "For All Companies"
        Else
            CompanyHelp()
        End If
    End Sub

    Private Sub TxtRepeatno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRepeatno.KeyDown

    End Sub
    Private Sub lblRepeat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRepeat.Click
        Dim k As New KeyEventArgs(Keys.F2)
        TxtRepeatno_KeyDown(sender, k)
    End Sub
    Public Sub Repeat_InsertItemsWithNoOption(ByVal RDt As System.Data.DataTable)
        If RDt.Rows.Count = 0 Then Exit Sub

    End Sub
    Public Function BuyerShortCode(ByVal lngBuyerid As Long) As String
        Dim StrSql As String
        Dim dsBuyer As Object = New DataSet
        ' The id passes through Val, so only a number is joined into the SQL text.
        StrSql = "Select ShCode from tblbuyerMst where BuyerId=" & Val(lngBuyerid)
        dsBuyer = ExecuateQuery(StrSql)
        ' The result is the trimmed ShCode of the first returned row; when the query returns no
        ' tables, the result is an empty string.
        If dsBuyer.tables.count <> 0 Then
            If dsBuyer.tables(0).rows.count <> 0 Then
                BuyerShortCode = Trim(dsBuyer.tables(0).rows(0).item("ShCode"))
            End If
        Else
            BuyerShortCode = ""
        End If

    End Function

    Private Sub lblCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCompany.LinkClicked

    End Sub

    Private Sub TxtRepeatno_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRepeatno.KeyUp
        If Len(TxtRepeatno.Text) = 0 Then TxtRepeatno.Tag = ""
    End Sub
    ''' <summary>
    ''' Moves the search mode in gblSearhby one step along CODE, DESC, STYLE, COLOR, SIZE and back
    ''' to CODE. It first resets four labels to navy and then marks one red. For input COLOR the new
    ''' mode is SIZE and lblItSize turns red. Any unrecognised value falls to CODE with Label10 red.
    ''' Moving from CODE to DESC marks no label.
    ''' </summary>
    Sub SearchBysel(ByVal StrSearch As String)
        lblItSize.ForeColor = Color.Navy
        lblRateUom.ForeColor = Color.Navy
        lblItColor.ForeColor = Color.Navy
        Label10.ForeColor = Color.Navy
        Select Case UCase(StrSearch)
            Case "CODE"
                gblSearhby = "DESC"
            Case "DESC"
                gblSearhby = "STYLE"
                lblRateUom.ForeColor = Color.Red
            Case "STYLE"
                gblSearhby = "COLOR"
                lblItColor.ForeColor = Color.Red
            Case "COLOR"
                gblSearhby = "SIZE"
                lblItSize.ForeColor = Color.Red
            Case "SIZE"
                gblSearhby = "CODE"
                Label10.ForeColor = Color.Red
            Case Else
                gblSearhby = "CODE"
                Label10.ForeColor = Color.Red
        End Select

    End Sub
    Private Sub txtCons_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCons.KeyPress
        ' Only digits, the decimal point and backspace (Chr 8) reach the box; every other typed
        ' key is swallowed by setting Handled.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "." Or e.KeyChar = Chr(8) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAllow.KeyPress
        ' Applies the same keystroke filter as the consumption box.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "." Or e.KeyChar = Chr(8) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ChkClear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkClear.CheckedChanged

    End Sub

    Private Sub ChkClear_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChkClear.MouseDown
        ' Only a right click clears the items; a left click just toggles the check box as usual.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ClearItems()
        End If

    End Sub

    Private Sub FrmTrimSpec_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    Private Sub FrmTrimSpec_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' GuIdentity is set to T before the check, so it changes even when the close is then
        ' cancelled.
        GuIdentity = "T"
        ' Closing is refused while the grid still holds rows and BlnMstAuto is False; the user is
        ' told to cancel the specification first.
        If grdTrimDetails.MaxRows > 0 And BlnMstAuto = False Then
            MsgBox("Some Items available Spec list,Pls Properly Cancel then Exit from the Specification", MsgBoxStyle.Information, Me.Text)
            e.Cancel = True
            Exit Sub
        End If


    End Sub

    Private Sub txtcolor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItColor.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' F2 opens the colour lookup only while no colour id is stored, and the current text
            ' seeds the search.
            If Val(TxtItColor.Tag) > 0 Then Exit Sub
            Call ColorMasterhelp(TxtItColor.Text)
        End If
    End Sub

    Private Sub txtItdesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtItColor.KeyPress
        ' Chr(39) is the apostrophe; typing it in TxtItColor is rejected.
        If e.KeyChar = Chr(39) Then e.Handled = True
    End Sub
    Private Sub txtITColor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItStyle.KeyPress
        ' Rejects the apostrophe in txtItStyle.
        If e.KeyChar = Chr(39) Then e.Handled = True
    End Sub
    Private Sub txtItSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtItSize.KeyPress
        ' Rejects the apostrophe in TxtItSize.
        If e.KeyChar = Chr(39) Then e.Handled = True
    End Sub

    Private Sub txtrate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtrate.KeyDown

    End Sub
    Private Sub txtItStyle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtrate.KeyPress
        ' Rejects the apostrophe in txtrate.
        If e.KeyChar = Chr(39) Then e.Handled = True
    End Sub

    Private Sub lblcurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcurrency.Click
        Dim k As New Windows.Forms.KeyEventArgs(Keys.F2)
        txtcurrency_KeyDown(sender, k)
    End Sub
    Private Sub txtcurrency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcurrency.KeyDown
        If e.KeyCode = Keys.F2 Then
            Dim Country As New clsGblSearch.CountryType
            Country.Ret = False
            ' Unlike the other lookups, the text and Tag are taken from the returned record
            ' without testing Ret, and an already stored id does not prevent the lookup.
            Country = clsObj.CountryMaster("", "Currency", Trim(txtcurrency.Text), 2)
            txtcurrency.Text = Trim(Country.Currency)
            txtcurrency.Tag = Trim(Country.CountryId)
            Country.Ret = False
        End If
    End Sub
    Private Sub lblColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcolor.Click
        Dim k As New Windows.Forms.KeyEventArgs(Keys.F2)
        txtcolor_KeyDown(sender, k)
    End Sub

    Private Sub txtposition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            Exit Sub
        ElseIf e.KeyCode = Keys.Enter Then
        End If
    End Sub

#End Region
#Region "FabricHelp"
    Private Sub FabricHelp(ByVal strDefltxt As String)
        Dim TrimType As String
        Dim WSobj As New WovenServ.WovenService
        Dim ObjGblSearch As New clsGblSearch
        Dim FabricCode As New clsGblSearch.ItemCodeType
        FabricCode.Ret = False
        Try
            ' The trimmed text seeds the item search. On a selection the same FabId goes into both
            ' TxtItCode.Tag and txtItem.Tag, and the composition's content id goes into
            ' TxtItSize.Tag. GSM and rate are formatted to three and two decimals, so a GSM of
            ' 120.5 shows as 120.500.
            FabricCode = ObjGblSearch.ItemCodeRet(Trim(strDefltxt), TrimType, True, 1, "O")
            If FabricCode.Ret = True Then
                TxtItCode.Text = Trim(FabricCode.ItemCode)
                TxtItCode.Tag = Val(FabricCode.FabId)
                txtItem.Text = Trim(FabricCode.Fabric)
                txtItem.Tag = Val(FabricCode.FabId)
                TxtItSize.Text = Trim(FabricCode.Composition)
                TxtItSize.Tag = Val(FabricCode.Contentid)
                txtItStyle.Text = Format(Val(FabricCode.GSM), "#0.000")
                txtUOMQTY.Text = Trim(FabricCode.UOMCode)
                txtUOMQTY.Tag = Val(FabricCode.UOMID)
                txtrate.Text = Format(Val(FabricCode.Rate), "#0.00")
                txtUOMRate.Text = Trim(FabricCode.RateUOMCode)
                txtUOMRate.Tag = Val(FabricCode.RateUOMId)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
#End Region
#Region "ColorMasterhelp"
    Private Sub ColorMasterhelp(Optional ByVal StrDefText As String = "")
        Dim ObjGblsearch As New clsGblSearch
        Dim ColorRetMk As New clsGblSearch.ColorCode
        Dim strSQLQuery As String = ""
        ColorRetMk.Ret = False
        ' strSQLQuery is passed empty, and the colour description and id are copied only when the
        ' dialog reports a selection.
        ColorRetMk = ObjGblsearch.ColorDescHelp(Trim(StrDefText), strSQLQuery, 1)
        If ColorRetMk.Ret = True Then
            TxtItColor.Text = ColorRetMk.ColorDesc
            TxtItColor.Tag = ColorRetMk.ColorId
        End If
    End Sub
#End Region
#Region "UOMHelp"
    ''' <summary>
    ''' Uses the same UOM master as UOMHelp, but with the Rate UOM caption, and writes the code and
    ''' id to txtUOMRate.
    ''' </summary>
    Private Sub RateUOMHelp(ByVal strDefText As String)
        Dim ObjGblSearch As New clsGblSearch
        Dim UOM As New clsGblSearch.UOMType
        UOM.Ret = False
        UOM = ObjGblSearch.UOMMasterHelp("", "UOM Master", strDefText, 1, "Rate UOM")
        If UOM.Ret = True Then
            txtUOMRate.Text = Trim(UOM.UOMCode)
            txtUOMRate.Tag = Trim(UOM.UOMId)
        End If
        UOM.Ret = False
        ObjGblSearch = Nothing
    End Sub
#End Region
    ''' <summary>
    ''' Fills txtUOMQTY with the chosen UOM code and keeps the UOM id in its Tag.
    ''' </summary>
    Private Sub UOMHelp(ByVal StrDefText As String)
        Dim ObjGblSearch As New clsGblSearch
        Dim UOM As New clsGblSearch.UOMType
        UOM.Ret = False
        UOM = ObjGblSearch.UOMMasterHelp("", "UOM Master", StrDefText, 1, "UOM")
        If UOM.Ret = True Then
            txtUOMQTY.Text = Trim(UOM.UOMCode)
            txtUOMQTY.Tag = Trim(UOM.UOMId)
        End If
        UOM.Ret = False
        ObjGblSearch = Nothing
    End Sub
    ''' <summary>
    ''' Runs the same lookup as UOMHelp, but the result goes to TextBoxConsUom.
    ''' </summary>
    Private Sub ConsUOMHelp(ByVal StrDefText As String)
        Dim ObjGblSearch As New clsGblSearch
        Dim UOM As New clsGblSearch.UOMType
        UOM.Ret = False
        UOM = ObjGblSearch.UOMMasterHelp("", "UOM Master", StrDefText, 1, "UOM")
        If UOM.Ret = True Then
            TextBoxConsUom.Text = Trim(UOM.UOMCode)
            TextBoxConsUom.Tag = Trim(UOM.UOMId)
        End If
        UOM.Ret = False
        ObjGblSearch = Nothing
    End Sub
#Region "StylishHelp"
    ''' <summary>
    ''' Opens the stylish master search seeded with the trimmed text and stores the chosen id in
    ''' txtstylies.Tag; errors from the search are shown in a message box rather than raised.
    ''' </summary>
    Private Sub StylishHelp(ByVal strDefltxt As String)
        Dim styleType As New clsGblSearch.StylishType
        Dim ObjGblSearch As New clsGblSearch
        Try
            styleType.Ret = False
            styleType = ObjGblSearch.StylishMaster(Trim(strDefltxt))
            If styleType.Ret = True Then
                txtstylies.Text = Trim(styleType.StylishDesc)
                txtstylies.Tag = Val(styleType.StylishId)
            End If
            styleType.Ret = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
#End Region

    Private Sub txtcolor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItColor.KeyUp
        ' Emptying the box clears the colour id, which lets F2 open the lookup again.
        If Len(TxtItColor.Text) = 0 Then TxtItColor.Tag = ""
    End Sub

    Private Sub txtrate_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtrate.KeyUp

    End Sub

    Private Sub txtUOMQTY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMQTY.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' The quantity UOM lookup is skipped while a UOM id is already stored.
            If Val(txtUOMQTY.Tag) > 0 Then Exit Sub
            UOMHelp(Trim(txtUOMQTY.Text))
        End If
    End Sub
    Private Sub txtUOMQTY_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMQTY.KeyUp
        ' Emptying the box clears the UOM id, which lets F2 open the lookup again.
        If Len(txtUOMQTY.Text) = 0 Then txtUOMQTY.Tag = ""
    End Sub
    Private Sub txtUOMRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMRate.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' The rate UOM lookup is skipped while a rate UOM id is already stored.
            If Val(txtUOMRate.Tag) > 0 Then Exit Sub
            RateUOMHelp(Trim(txtUOMRate.Text))
        End If
    End Sub
    Private Sub lblUOMQTY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub lblRateUom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRateUom.Click
        Dim k As New KeyEventArgs(Keys.F2)
        txtUOMRate_KeyDown(sender, k)
    End Sub

    Private Sub txtstylies_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstylies.KeyDown
        ' Unlike the UOM boxes, F2 here opens the lookup even when a stylish id is already stored.
        If e.KeyCode = Keys.F2 Then StylishHelp(txtstylies.Text)
    End Sub
    Private Sub txtstylies_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstylies.KeyUp
        ' Emptying the box clears the stored stylish id.
        If Len(txtstylies.Text) = 0 Then txtstylies.Tag = ""
    End Sub
    Private Sub lblstylish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblstylish.Click
        Dim k As New KeyEventArgs(Keys.F2)
        txtstylies_KeyDown(sender, k)
    End Sub
    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim k As New KeyEventArgs(Keys.F2)
        txtposition_KeyDown(sender, k)
    End Sub
    Private Sub RdoGColSizeOrder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OptSelect()
    End Sub

    Private Sub txtUOMRate_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMRate.KeyUp
        ' Emptying the box clears the rate UOM id, which lets F2 open the lookup again.
        If Len(txtUOMRate.Text) = 0 Then txtUOMRate.Tag = ""
    End Sub

    Private Sub txtUOMQTY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUOMQTY.TextChanged

    End Sub

    Private Sub txtcurrency_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcurrency.TextChanged

    End Sub
    Private Sub lblorderno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblorderno.Click
        ' A disabled list ignores the click. Otherwise the first item's state decides the outcome:
        ' if it is checked, every item is unchecked; if not, every item is checked. The list needs
        ' at least one item, because GetItemChecked(0) is read first.
        If LstOrderNo.Enabled = False Then Exit Sub
        If LstOrderNo.GetItemChecked(0) = True Then
            FindSel = False
        Else
            FindSel = True
        End If
        With LstOrderNo
            For Intcount = 0 To .Items.Count - 1
                .SetItemChecked(Intcount, FindSel)
            Next
        End With
    End Sub


#End Region

End Class
