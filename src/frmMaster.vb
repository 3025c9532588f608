' Drives one master-record form whose layout and behaviour depend on Me.Tag: "C" for company, "B"
' for buyer and "G" for general masters. PopulateControl shapes the screen for the chosen type.
' Init resets it, using ClearText to empty the fields and Ena_Dis to lock them. The KeyDown
' handlers let the user move from field to field with Enter or F12. rCompanyDet and
' GeneralMasterHelp open pickers and copy the chosen record's name into txtName and its id into
' txtName.Tag, which later steps read back. Toolbar buttons 2 and 9 are shown or hidden as the
' form moves between its empty state and a loaded record.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DialogResult
Imports System.Data.DataRelation
Imports Target.WovenServ ' Proxy class namespace

Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

#Region "textbox events"
    ''' <summary>
    ''' Each handler in this region moves focus to the next field on Enter or F12, but only when
    ''' that field is enabled; otherwise focus stays where it is. Other keys fall through to normal
    ''' text entry.
    ''' </summary>
    Private Sub txtName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtShortCode.Enabled Then txtShortCode.Focus()
        End If
    End Sub

    Private Sub txtShortCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtShortCode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtAddr1.Enabled Then txtAddr1.Focus()
        End If
    End Sub

    Private Sub txtAddr1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddr1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtAddr2.Enabled Then txtAddr2.Focus()
        End If
    End Sub

    Private Sub txtAddr2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddr2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtAddr3.Enabled Then txtAddr3.Focus()
        End If
    End Sub

    Private Sub txtAddr3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddr3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtArea.Enabled Then txtArea.Focus()
        End If
    End Sub

    Private Sub txtArea_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArea.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtCity.Enabled Then txtCity.Focus()
        End If
    End Sub

    Private Sub txtCity_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCity.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtState.Enabled Then txtState.Focus()
        End If
    End Sub

    Private Sub txtState_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtState.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtCountry.Enabled Then txtCountry.Focus()
        End If
    End Sub

    Private Sub txtCountry_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtPin.Enabled Then txtPin.Focus()
        End If
    End Sub

    Private Sub txtPin_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPin.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtTel.Enabled Then txtTel.Focus()
        End If
    End Sub

    Private Sub txtTel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTel.KeyDown
        ' On the company screen, Enter goes to txtESICode, and the Exit Sub keeps it from reaching
        ' the general branch below. F12 is not matched here, so it still falls through to the
        ' general branch.
        If Me.Tag = "C" Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If txtESICode.Enabled Then txtESICode.Focus()
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            ' This single-line If treats the second If as the Else part. The combo gets focus when
            ' it is visible, as on the general master screen; otherwise focus goes to txtPanno if
            ' it is enabled.
            If cbotype.Visible Then cbotype.Focus() Else If txtPanno.Enabled Then txtPanno.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This starts a second chain of fields, running from the cell number through the contact
    ''' details, tax numbers and registration fields. It ends at txtRegNo.
    ''' </summary>
    Private Sub txtCellno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCellNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtFaxNo.Enabled Then txtFaxNo.Focus()
        End If
    End Sub

    Private Sub txtFaxno_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFaxNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtContact.Enabled Then txtContact.Focus()
        End If
    End Sub

    Private Sub txtContact_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContact.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtMailId.Enabled Then txtMailId.Focus()
        End If
    End Sub

    Private Sub txtMailId_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMailId.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtWebSite.Enabled Then txtWebSite.Focus()
        End If
    End Sub
    Private Sub txtWebSite_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWebSite.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtSalesTaxNo.Enabled Then txtSalesTaxNo.Focus()
        End If
    End Sub

    Private Sub txtSalesTaxNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesTaxNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtCentralTaxNo.Enabled Then txtCentralTaxNo.Focus()
        End If
    End Sub

    Private Sub txtCentralTaxNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCentralTaxNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtAreaCode.Enabled Then txtAreaCode.Focus()
        End If
    End Sub

    Private Sub txtAreaCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAreaCode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtIACNo.Enabled Then txtIACNo.Focus()
        End If
    End Sub

    Private Sub txtIACNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIACNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtSBINo.Enabled Then txtSBINo.Focus()
        End If
    End Sub

    Private Sub txtSBINo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSBINo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            If txtRegNo.Enabled Then txtRegNo.Focus()
        End If
    End Sub

    Private Sub txtRegNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRegNo.KeyDown
        ' On the company screen, Enter jumps to txtPFCode and returns, so only F12 reaches the
        ' block below for companies.
        If Me.Tag = "C" Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If txtPFCode.Enabled Then txtPFCode.Focus()
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F12 Then
            ' For companies, F12 wraps back to txtName and closes the loop. For the other types,
            ' Enter or F12 goes to txtType.
            If Not Me.Tag = "C" Then
                If txtType.Enabled Then txtType.Focus()
            Else
                If txtName.Enabled Then txtName.Focus()
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Applies a fixed layout for one master type by setting visibility, captions and absolute
    ''' panel positions. Any value other than "C", "B" or "G" leaves the form as it is.
    ''' </summary>
    Private Sub PopulateControl(ByVal strType As String)
        Select Case strType
            Case "C"
                Me.Text = "Company Master"
                Me.lblName.Text = "Company"

                txtType.Visible = False
                lblType.Visible = False

                txtCapacity.Visible = False
                lblCapacityC.Visible = False
                cbotype.Visible = False

                lblSource.Visible = False

                txtPanno.Visible = True
                lblPan.Visible = True

                ChkBuyerGrp.Visible = False
                LblBuyGrp.Visible = False
                TxtBuyerGrp.Visible = False
                ' The PAN label and box are moved to where the buyer-group controls sit and then
                ' hidden. They keep that position if any later code shows them again.
                lblPan.Top = LblBuyGrp.Top
                txtPanno.Top = TxtBuyerGrp.Top
                lblPan.Visible = False
                txtPanno.Visible = False

                LblLeadDays.Visible = False
                TxtLeadDays.Visible = False

                lblSource.Visible = False
                cbotype.Visible = False
                ' The company layout uses a short Panel3 (height 32), so Panel4, Panel5 and Panel7
                ' move up to y = 64, 172 and 235. Panel1 shrinks to 297 to fit.
                Panel3.Location = New Point(24, 24)
                Panel3.Height = 32
                Panel4.Location = New Point(24, 64)
                Panel5.Location = New Point(24, 172)
                Panel7.Location = New Point(24, 235)
                Panel1.Height = 297
                Panel8.Visible = True

            Case "B"
                Me.Text = "Buyer Master"
                Me.lblName.Text = "Buyer"

                txtCapacity.Visible = False
                lblCapacity.Visible = False
                txtType.Visible = True
                lblType.Visible = True
                ' The buyer screen reuses the type label and box with the caption "Agent", and the
                ' PAN label and box with the caption "Importer".
                lblType.Text = "Agent"

                lblCapacityC.Visible = False
                cbotype.Visible = False
                lblSource.Visible = False

                txtPanno.Visible = True
                lblPan.Visible = True
                lblPan.Text = "Importer"
                ' A bold, underlined caption is applied only on the buyer screen. The other cases
                ' do not reset this font.
                lblPan.Font = New Font("Verdana", 8.25, (FontStyle.Bold Or FontStyle.Underline), GraphicsUnit.Point, CType(0, Byte))
                TxtTinNo.Visible = False
                LblTInno.Visible = False
                lblSource.Visible = False
                cbotype.Visible = False
                Panel8.Visible = False
                lblBankSelection.Visible = True

            Case "G"
                Me.Text = "General Master"
                Me.lblName.Text = "Name"
                ' BringToFront keeps the name label and box on top of any overlapping controls in
                ' the general layout.
                Me.lblName.Visible = True : Me.lblName.BringToFront()
                Me.txtName.Visible = True : Me.txtName.BringToFront()

                txtType.Visible = True
                lblType.Visible = True
                txtCapacity.Visible = True
                lblCapacity.Visible = True
                lblType.Text = "Master Type"

                lblCapacityC.Visible = True
                cbotype.Visible = True
                lblSource.Visible = True

                txtPanno.Visible = False
                lblPan.Visible = False
                TxtBuyerGrp.Visible = False
                LblBuyGrp.Visible = False
                ChkBuyerGrp.Visible = False
                lblCompanyC.Visible = True
                lblCompanyC.BringToFront()
                Panel8.Visible = False
                Panel7.Visible = True
                Panel3.Location = New Point(24, 24)
                ' The general layout gives Panel3 a height of 60, so the later panels sit lower
                ' than in the company layout (88, 192, 256). Panel1 grows to 600.
                Panel3.Height = 60
                Panel4.Location = New Point(24, 88)
                Panel5.Location = New Point(24, 192)
                Panel7.Location = New Point(24, 256)
                Panel1.Height = 600
                txtType.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Returns the form to its idle state: toolbar in load mode, fields cleared and locked, list
    ''' and panels emptied, and no pending operation.
    ''' </summary>
    Private Sub Init()
        ' Button 9 is shown here and hidden again by rCompanyDet once a record is loaded. Its
        ' visibility therefore marks whether a record is on screen.
        ToolbarWhenLoad(Me.tbrGeneral)
        Me.tbrGeneral.Buttons.Item(9).Visible = True
        ClearText()
        LoadCboTypeDefault()
        ' Clearing OpType means no add or edit operation is in progress after a reset.
        OpType = ""
        ' Passing True makes every field read-only, despite the parameter's name.
        Ena_Dis(True)
        ' ListView.Clear removes columns as well as items.
        lstView.Clear()
        lstView.Items.Clear()
        PanelBankSelection.Visible = False
        pnlCat.Visible = False
        LabelTrackChanges.Tag = ""
        txtFocus.Focus()
    End Sub

    Private Sub ClearText()
        ' The Tag on txtName holds the selected record's id, so it is cleared together with the
        ' text. This stops a stale id from being reused.
        txtName.Clear() : txtName.Tag = ""
        txtShortCode.Clear()
        txtAddr1.Clear()
        txtAddr2.Clear()
        txtAddr3.Clear()
        txtCity.Clear()
        txtArea.Clear()
        txtState.Clear()
        txtCountry.Clear()
        txtPin.Clear()
        txtTel.Clear()

        TextBox1.Clear()
        TextBoxPwd.Clear()
        TextBoxOutSMTP.Clear()
        TextBoxSMTPPort.Clear()
        ChkSSL.Checked = False

        txtType.Clear() : txtType.Tag = ""
        txtCellNo.Clear()
        txtFaxNo.Clear()
        txtContact.Clear()
        txtMailId.Clear()
        txtWebSite.Clear()
        txtCentralTaxNo.Clear()
        txtContact.Clear()
        txtSalesTaxNo.Clear()
        txtAreaCode.Clear()
        txtSBINo.Clear()
        txtIACNo.Clear()
        txtRegNo.Clear()
        txtPanno.Text = ""
        txtCapacity.Clear()
        ' Setting index 0 needs cbotype to already hold at least one item; on an empty combo this
        ' assignment throws.
        cbotype.SelectedIndex = 0
        ' The ESI and PF code boxes are cleared only on the company screen, matching Ena_Dis and
        ' the company-only focus chain.
        If Me.Tag = "C" Then
            txtESICode.Clear()
            txtPFCode.Clear()
        End If
        TxtTinNo.Text = ""
        TxtTinNo.Tag = ""
        ChkBuyerGrp.Checked = False
        TxtBuyerGrp.Text = "" : TxtBuyerGrp.Tag = ""
        TxtLeadDays.Text = ""
        txtVATNo.Text = "" : txtEUROIBANCode.Text = ""
        txtGBPIBANCode.Text = "" : txtSWIFTCode.Text = "" : txtUSDIBANCode.Text = "" : txtAccNo.Text = ""
        txtCompanyBank.Text = "" : txtCompany.Text = ""
        ' The bank-specific boxes and their labels are hidden again, so each new record starts
        ' with them out of view.
        txtEUROIBANCode.Visible = False : txtGBPIBANCode.Visible = False : txtSWIFTCode.Visible = False
        txtUSDIBANCode.Visible = False : txtAccNo.Visible = False : txtCompany.Visible = False
        Label22.Visible = False : Label23.Visible = False : Label24.Visible = False : Label25.Visible = False
        Label26.Visible = False : lblCompany.Visible = False
        ' Setting MaxRows to 0 empties each grid of rows before a new record is loaded.
        GridBankDetails.MaxRows = 0
        GridDetails.MaxRows = 0
        GrdCategory.MaxRows = 0
        GrdRegAndVatDetails.MaxRows = 0
    End Sub

    ''' <summary>
    ''' Sets ReadOnly on the editable fields to the value passed in. True locks the form for
    ''' browsing, and False opens it for entry.
    ''' </summary>
    Private Sub Ena_Dis(ByVal Ena As Boolean)
        txtName.ReadOnly = Ena
        txtShortCode.ReadOnly = Ena
        txtAddr1.ReadOnly = Ena
        txtAddr2.ReadOnly = Ena
        txtAddr3.ReadOnly = Ena
        txtCity.ReadOnly = Ena
        txtArea.ReadOnly = Ena
        txtState.ReadOnly = Ena
        txtCountry.ReadOnly = Ena
        txtPin.ReadOnly = Ena
        txtTel.ReadOnly = Ena

        TextBox1.ReadOnly = Ena
        TextBoxPwd.ReadOnly = Ena
        TextBoxOutSMTP.ReadOnly = Ena
        TextBoxSMTPPort.ReadOnly = Ena

        txtType.ReadOnly = Ena
        txtCellNo.ReadOnly = Ena
        txtFaxNo.ReadOnly = Ena
        txtContact.ReadOnly = Ena
        txtMailId.ReadOnly = Ena
        txtWebSite.ReadOnly = Ena
        txtCentralTaxNo.ReadOnly = Ena
        txtContact.ReadOnly = Ena
        txtSalesTaxNo.ReadOnly = Ena
        txtAreaCode.ReadOnly = Ena
        txtSBINo.ReadOnly = Ena
        txtIACNo.ReadOnly = Ena
        txtRegNo.ReadOnly = Ena
        txtVATNo.ReadOnly = Ena
        txtEUROIBANCode.ReadOnly = Ena
        txtGBPIBANCode.ReadOnly = Ena
        txtSWIFTCode.ReadOnly = Ena
        txtCapacity.ReadOnly = Ena
        ' The ESI and PF boxes change only when the form tag is "C"; on other screens their
        ' ReadOnly state is left as it was.
        If Me.Tag = "C" Then
            txtESICode.ReadOnly = Ena
            txtPFCode.ReadOnly = Ena
        End If
        txtCompanyBank.ReadOnly = Ena
    End Sub

    ''' <summary>
    ''' Opens the general-help picker over the general master joined to its type names. It returns
    ''' True only when the user picks a row, and False when nothing is found or the dialog closes
    ''' without a choice.
    ''' </summary>
    Private Function GeneralMasterHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "") As Boolean
        ' These shared arrays describe the four picker columns in the same order as the SELECT
        ' list. AccId has a width of 0, so it travels with each row without taking visible space.
        StrColName = New Object(3) {}
        StrColCap = New Object(3) {}
        StrColWidth = New Object(3) {}
        StrColName(0) = "AccId" : StrColName(1) = "AccName" : StrColName(2) = "ShCode" : StrColName(3) = "AccType"
        StrColCap(0) = "Acc Id" : StrColCap(1) = "Name" : StrColCap(2) = "Short Code" : StrColCap(3) = "Account Type"
        StrColWidth(0) = 0 : StrColWidth(1) = 220 : StrColWidth(2) = 140 : StrColWidth(3) = 140
        ' StrCond is added straight after the join condition, so it must start with a connector.
        ' For example, " And G.AccType = 3" gives "... Where G.AccType = M.Type  And G.AccType = 3
        ' Order by AccName".
        HelpQry = " Select AccId, AccName, ShCode, M.MasterType From   tblGenMst G,MasterType M  Where G.AccType = M.Type  " & StrCond & " Order by AccName "
        Dim Obj As New WovenService
        ' Checking the query first avoids opening an empty picker. When it finds nothing, the
        ' function returns its default of False.
        If Obj.ChkRecords(HelpQry) = False Then
            Obj = Nothing
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If
        Dim frmhelp As New frmHelp
        frmhelp.PopulateControls(1, "General Help", 1, "", True)
        frmhelp.ShowDialog()
        ' HelpDT holds the picked row with columns in SELECT order, so index 1 is AccName and
        ' index 0 is AccId. An empty table means the user made no choice.
        If HelpDT.Rows.Count <> 0 Then
            txtName.Text = Trim(HelpDT.Rows(0).Item(1))
            txtName.Tag = Trim(HelpDT.Rows(0).Item(0))

            GeneralMasterHelp = True
        End If
    End Function

    ''' <summary>
    ''' Lets the user pick a company, fetches its full details from the web service and fills the
    ''' form with them. If the service reports AlreadyExists, it hides toolbar button 2 instead.
    ''' </summary>
    Private Sub rCompanyDet()
        Dim dom As New Xml.XmlDocument
        Dim wsCompany As New WovenService
        Dim dsHlp As New DataSet
        Dim dr As DataRow
        Dim GetCompanyDet As New clsGblSearch
        Dim ret As New clsGblSearch.CompanyType
        Me.Cursor = Cursors.WaitCursor
        ' CompanyHelp opens the company search. If ret.Ret is False the user cancelled, and the
        ' method exits before any field or toolbar changes.
        ret = GetCompanyDet.CompanyHelp("")
        Me.Cursor = Cursors.Default
        If ret.Ret Then
            txtName.Text = Trim(ret.Company)
            ' The id is stored as a number through Val, because it is passed to the service and to
            ' Check4Del as a number.
            txtName.Tag = Val(ret.CompanyId)
        Else
            Exit Sub
        End If
        GetCompanyDet = Nothing
        ret = New clsGblSearch.CompanyType
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim domDet As New Xml.XmlDocument
            ' The service result is an XML node. Its OuterXml is loaded into a new document so
            ' cnvtToDs can turn it into a DataSet with one table per result set.
            domDet.LoadXml(wsCompany.rCompanyDet(Val(txtName.Tag)).OuterXml)
            dsHlp = cnvtToDs(domDet)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        ' An empty first table means the company has no detail row, so the form is reset through
        ' Init.
        If dsHlp.Tables(0).Rows.Count = 0 Then
            MsgBox("Company Details Not Found", MsgBoxStyle.Critical, Me.Text)
            Init()
            Exit Sub
        End If
        For iTblLp = 0 To dsHlp.Tables.Count - 1
            ' Each table is renamed to the value in the first column of its first row, which is
            ' how the result sets identify themselves. This requires every table to have at least
            ' one row.
            dsHlp.Tables(iTblLp).TableName = dsHlp.Tables(iTblLp).Rows(0)(0)
        Next
        For iTblLp = 0 To dsHlp.Tables.Count - 1
            dsHlp.Tables(iTblLp).TableName = dsHlp.Tables(iTblLp).Rows(0)(0)
            ' If any table is named AlreadyExists, no fields are loaded. Button 2 is hidden when
            ' the loop reaches that table.
            If dsHlp.Tables.Contains("AlreadyExists") Then
                If Trim(dsHlp.Tables(iTblLp).TableName) = "AlreadyExists" Then
                    Me.tbrGeneral.Buttons.Item(2).Visible = False
                End If
            Else
                ' Field values always come from the first row of the first table, whichever table
                ' the loop is on.
                dr = dsHlp.Tables(0).Rows(0)
                With dr
                    txtName.Text = Trim(.Item("Company"))
                    txtName.Tag = Val(.Item("CompanyId"))
                    txtShortCode.Text = Trim(.Item("ShCode")) : txtAddr1.Text = Trim(.Item("Addr1"))
                    txtAddr2.Text = Trim(.Item("Addr2")) : txtAddr3.Text = Trim(.Item("Addr3"))
                    txtArea.Text = Trim(.Item("Area")) : txtCity.Text = Trim(.Item("City")) : txtState.Text = Trim(.Item("State"))
                    txtCountry.Text = Trim(.Item("Country")) : txtPin.Text = Trim(.Item("PinCode"))
                    txtTel.Text = Trim(.Item("Tel")) : txtCellNo.Text = Trim(.Item("Cell"))
                    txtFaxNo.Text = Trim(.Item("Fax"))
                    txtContact.Text = Trim(.Item("Person"))
                    txtMailId.Text = Trim(.Item("MailId"))
                    txtWebSite.Text = Trim(.Item("WebSite"))
                    txtSalesTaxNo.Text = Trim(.Item("STaxNo")) : txtCentralTaxNo.Text = Trim(.Item("CTaxNo"))
                    txtAreaCode.Text = Trim(.Item("AreaCode")) : txtIACNo.Text = Trim(.Item("IACNo")) : txtSBINo.Text = Trim(.Item("SBINo"))
                    txtRegNo.Text = Trim(.Item("RegNo"))
                    txtESICode.Text = Trim(.Item("ESICode")) : txtPFCode.Text = Trim(.Item("PFCode")) : txtPanno.Text = Trim(.Item("PanNo"))
                    TxtTinNo.Text = Trim(.Item("STINNo"))
                    ' Weekdays holds a day number from 0 (Sunday) to 6 (Saturday). For example,
                    ' "3" gives Val 3 and selects Wednesday. Any other value leaves cmbWeekDays
                    ' unchanged.
                    If Val(.Item("Weekdays")) = 0 Then
                        cmbWeekDays.Text = "Sunday"
                    ElseIf Val(.Item("Weekdays")) = 1 Then
                        cmbWeekDays.Text = "Monday"
                    ElseIf Val(.Item("Weekdays")) = 2 Then
                        cmbWeekDays.Text = "Tuesday"
                    ElseIf Val(.Item("Weekdays")) = 3 Then
                        cmbWeekDays.Text = "Wednesday"
                    ElseIf Val(.Item("Weekdays")) = 4 Then
                        cmbWeekDays.Text = "Thursday"
                    ElseIf Val(.Item("Weekdays")) = 5 Then
                        cmbWeekDays.Text = "Friday"
                    ElseIf Val(.Item("Weekdays")) = 6 Then
                        cmbWeekDays.Text = "Saturday"
                    End If
                    TextBox1.Text = Trim(.Item("ToMailId"))
                    TextBoxPwd.Text = Trim(.Item("EmailPassword"))
                    TextBoxOutSMTP.Text = Trim(.Item("SMTPServer"))
                    TextBoxSMTPPort.Text = Trim(.Item("SMTPPort"))
                    ' Only an exact "Y" after trimming turns SSL on; any other value clears the
                    ' box.
                    If Trim(.Item("SSLRequired")) = "Y" Then
                        ChkSSL.Checked = True
                    Else
                        ChkSSL.Checked = False
                    End If
                    txtVATNo.Text = Trim(.Item("VATNo"))

                    txtCompanyBank.Text = Trim(.Item("CBankName"))
                    ' The bank id goes in the Tag and the bank name in the text, following the
                    ' same name-and-id pattern as txtName.
                    txtCompanyBank.Tag = Val(.Item("BankId"))
                    ' The comparison gives a Boolean, which Trim turns into "True" or "False"
                    ' before it is compared with True again. So the bank grid and the registration
                    ' and VAT grid load only on the company screen.
                    If Trim(Me.Tag = "C") = True Then
                        LoadBanksinGrid(Val(txtName.Tag))
                        LoadRegandVATDetailGrid()
                    End If
                    ' The toolbar switches to edit or delete mode. Button 2 is then hidden again
                    ' when Check4Del returns True for this company id against mstvCompany.
                    ToolbarWhenEditOrDelete(Me.tbrGeneral)
                    If Check4Del("mstvCompany", Val(txtName.Tag)) Then
                        Me.tbrGeneral.Buttons.Item(2).Visible = False
                    End If
                End With
            End If
        Next
        ' Hiding button 9 undoes what Init showed, marking that a record is now loaded.
        Me.tbrGeneral.Buttons.Item(9).Visible = False
        txtFocus.Focus()
    End Sub
End Class
