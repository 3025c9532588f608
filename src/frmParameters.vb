''' <summary>
''' Lets a user pick a company, load its parameter record from the WovenService web service, edit it
''' and send it back. A company is chosen through clsGblSearch.CompanyHelp by F2, Enter, the label
''' or the toolbar, which puts its id in tbcompany.Tag. DisplayDetails then fetches the record as
''' XML, turns it into a DataSet and copies its first row into the controls. Save runs Validation,
''' builds a one-row "tblParameters" table with CreateHeaderTable and CreateHeaderDataRow, sends it
''' as XML to SaveParameters and, on success, writes a history entry. Init must run first, at Load,
''' to wire the numeric checks and set OpType, which travels in every saved row.
''' </summary>
Public Class frmParameters
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Operation value sent in the saved row's OpType column and checked by UOMHelp; Init and
    ''' HistorySave set it to "New".
    ''' </summary>
    Private OpType As String
    ''' <summary>
    ''' Holds the DataSet last loaded by DisplayDetails; Save builds its own local DataSet of the
    ''' same name instead.
    ''' </summary>
    Private UserDs As DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Wires the numeric check to each listed box's LostFocus and sets OpType. Call it once per
    ''' form instance: each call adds another handler, so a second call would make the check run
    ''' twice per focus loss.
    ''' </summary>
    Public Sub Init()
        AddHandler tbfa.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tbfbpd.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tbffpd.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tbfia.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tbfpod.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tbfra.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tboia.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tbtbpd.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tbtfpd.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tbtia.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tbtpa.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tbtpod.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler tbtra.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler TxtFabLockDays.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler TxtFabPOLockDays.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler TxtTrimLockDays.LostFocus, AddressOf tbcompany_TextChanged
        AddHandler TxtTrimPOLockDays.LostFocus, AddressOf tbcompany_TextChanged

        ' Starts in "New", which CreateHeaderDataRow sends with the row and which lets UOMHelp
        ' open the unit search.
        OpType = "New"
    End Sub

    ''' <summary>
    ''' Copies the controls into a new row of UserDt, which must come from CreateHeaderTable because
    ''' each column name written here has to exist there; the 50 names match one to one. Numbers go
    ''' through Val, so blank text gives 0 and "12abc" gives 12; codes are trimmed and upper-cased;
    ''' each checkbox becomes "Y" or "N". The row is returned unattached, and the caller adds it to
    ''' the table.
    ''' </summary>
    Public Function CreateHeaderDataRow(ByVal UserDt As DataTable) As DataRow
        Dim HeaderDataRow As DataRow

        HeaderDataRow = UserDt.NewRow
        ' The company id lives in the Tag, set by the company search or DisplayDetails; Val turns
        ' an unset Tag into 0.
        HeaderDataRow("CompanyId") = Val(tbcompany.Tag)
        HeaderDataRow("Finyear") = Val(cboFinyear.Text)
        HeaderDataRow("FabPoDays") = Val(tbfpod.Text)
        HeaderDataRow("FabFstDays") = Val(tbffpd.Text)
        HeaderDataRow("FabSndDays") = Val(tbfbpd.Text)
        HeaderDataRow("TrimPoDays") = Val(tbtpod.Text)
        HeaderDataRow("TrimFstDays") = Val(tbtfpd.Text)
        HeaderDataRow("TrimSndDays") = Val(tbtbpd.Text)
        HeaderDataRow("FabCode") = Trim(UCase(tbfc.Text))
        HeaderDataRow("TrimCode") = Trim(UCase(tbtc.Text))
        HeaderDataRow("PackCode") = Trim(UCase(tbtpc.Text))
        HeaderDataRow("OtherCode") = Trim(UCase(tbtoc.Text))
        If cbfar.Checked = True Then
            HeaderDataRow("FabApp") = "Y"
        Else
            HeaderDataRow("FabApp") = "N"
        End If
        If ChkCostingUnapproval.Checked = True Then
            HeaderDataRow("CostUnApproval") = "Y"
        Else
            HeaderDataRow("CostUnApproval") = "N"
        End If
        If cbtar.Checked = True Then
            HeaderDataRow("TrimApp") = "Y"
        Else
            HeaderDataRow("TrimApp") = "N"
        End If
        ' Column lookup in a DataTable ignores case when no two names differ only by case, so
        ' "FabBuycode" here and "FabBuyCode" below reach the same column.
        If chkFabBuyCode.Checked = True Then
            HeaderDataRow("FabBuycode") = "Y"
        Else
            HeaderDataRow("FabBuyCode") = "N"
        End If
        If ChkInvAuto.Checked = True Then
            HeaderDataRow("InvAuto") = "Y"
        Else
            HeaderDataRow("InvAuto") = "N"
        End If
        If chkTrimBuyCode.Checked = True Then
            HeaderDataRow("TrimBuycode") = "Y"
        Else
            HeaderDataRow("TrimBuyCode") = "N"
        End If
        HeaderDataRow("FRecDays") = Val(fpadays.Text)
        HeaderDataRow("TRecDays") = Val(tpadays.Text)
        HeaderDataRow("FabPoAllow") = Val(tbfa.Text)
        HeaderDataRow("TrimPoAllow") = Val(tbtpa.Text)
        HeaderDataRow("FabRecAllow") = Val(tbfra.Text)
        HeaderDataRow("TrimRecAllow") = Val(tbtra.Text)
        HeaderDataRow("FabIssAllow") = Val(tbfia.Text)
        HeaderDataRow("TrimIssAllow") = Val(tbtia.Text)
        HeaderDataRow("OtherIssAllow") = Val(tboia.Text)
        HeaderDataRow("InvCode") = Trim(UCase(tbic.Text))
        HeaderDataRow("ProCode") = Trim(UCase(tbpic.Text))
        ' SampCode is always sent as an empty string.
        HeaderDataRow("SampCode") = ""
        ' Kept as text, trimmed but not upper-cased, because tbProdRatio_KeyPress lets it hold
        ' ranges such as "50-70".
        HeaderDataRow("ProEfficiency") = Trim(tbProdRatio.Text)
        HeaderDataRow("OpType") = OpType
        HeaderDataRow("FabLockDays") = Val(TxtFabLockDays.Text)
        HeaderDataRow("FabPOLockDays") = Val(TxtFabPOLockDays.Text)
        HeaderDataRow("TrimLockDays") = Val(TxtTrimLockDays.Text)
        HeaderDataRow("TrimPOLockDays") = Val(TxtTrimPOLockDays.Text)
        HeaderDataRow("FabPoCode") = Trim(UCase(TxtFabPoCode.Text))
        HeaderDataRow("TrimPoCode") = Trim(UCase(TxtTrimPoCode.Text))
        If ChkFabPrefix.Checked = True Then
            HeaderDataRow("FabPoNoPrefix") = "Y"
        Else
            HeaderDataRow("FabPoNoPrefix") = "N"
        End If
        If ChkTrimPrefix.Checked = True Then
            HeaderDataRow("TrimPoNoPrefix") = "Y"
        Else
            HeaderDataRow("TrimPoNoPrefix") = "N"
        End If

        ' FAutoT and FSecStock come from their checkboxes, while TAutoT and TSecStock are always
        ' sent as "N".
        HeaderDataRow("FAutoT") = IIf(ChkFabAutoMaster.Checked = True, "Y", "N")
        HeaderDataRow("TAutoT") = "N"
        HeaderDataRow("FSecStock") = IIf(ChkFSecStock.Checked = True, "Y", "N")
        HeaderDataRow("TSecStock") = "N"
        HeaderDataRow("ProcApp") = IIf(chkjworkapp.Checked = True, "Y", "N")
        HeaderDataRow("PreCostApp") = IIf(chkprecostapp.Checked = True, "Y", "N")
        HeaderDataRow("BudgetApp") = IIf(Chkbudapp.Checked = True, "Y", "N")
        HeaderDataRow("ProdSeq") = IIf(ChkProdSeq.Checked = True, "Y", "N")
        ' Unit id stored in the Tag by UOMHelp or DisplayDetails; ClearControls resets it to 0.
        HeaderDataRow("Pcs_UomId") = Val(txtUOMForPcs.Tag)
        HeaderDataRow("FabCostingApprovalRequired") = IIf(chkFabCostingApprovalRequired.Checked = True, "Y", "N")

        Return HeaderDataRow
    End Function

    ''' <summary>
    ''' Defines the 50-column schema of the saved parameter row; the table name "tblParameters" and
    ''' these column names are what reach SaveParameters through GetXMLDoc. Int32 columns hold day
    ''' counts and ids, Decimal columns the allowance values, and String columns the codes and
    ''' "Y"/"N" flags.
    ''' </summary>
    Public Function CreateHeaderTable() As DataTable
        Dim UserDt As New DataTable("tblParameters")

        With UserDt
            .Columns.Add("CompanyId", Type.GetType("System.Int32"))
            .Columns.Add("Finyear", Type.GetType("System.Int32"))
            .Columns.Add("FabPoDays", Type.GetType("System.Int32"))
            .Columns.Add("FabFstDays", Type.GetType("System.Int32"))
            .Columns.Add("FabSndDays", Type.GetType("System.Int32"))
            .Columns.Add("TrimPoDays", Type.GetType("System.Int32"))
            .Columns.Add("TrimFstDays", Type.GetType("System.Int32"))
            .Columns.Add("TrimSndDays", Type.GetType("System.Int32"))
            .Columns.Add("FabCode", Type.GetType("System.String"))
            .Columns.Add("TrimCode", Type.GetType("System.String"))
            .Columns.Add("PackCode", Type.GetType("System.String"))
            .Columns.Add("OtherCode", Type.GetType("System.String"))
            .Columns.Add("FabApp", Type.GetType("System.String"))
            .Columns.Add("CostUnApproval", Type.GetType("System.String"))
            .Columns.Add("TrimApp", Type.GetType("System.String"))
            .Columns.Add("FabPoAllow", Type.GetType("System.Decimal"))
            .Columns.Add("TrimPoAllow", Type.GetType("System.Decimal"))
            .Columns.Add("FabRecAllow", Type.GetType("System.Decimal"))
            .Columns.Add("TrimRecAllow", Type.GetType("System.Decimal"))
            .Columns.Add("FabIssAllow", Type.GetType("System.Decimal"))
            .Columns.Add("TrimIssAllow", Type.GetType("System.Decimal"))
            .Columns.Add("OtherIssAllow", Type.GetType("System.Decimal"))
            .Columns.Add("FRecDays", Type.GetType("System.Int32"))
            .Columns.Add("TRecDays", Type.GetType("System.Int32"))
            .Columns.Add("InvCode", Type.GetType("System.String"))
            .Columns.Add("ProCode", Type.GetType("System.String"))
            .Columns.Add("SampCode", Type.GetType("System.String"))
            .Columns.Add("ProEfficiency", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
            .Columns.Add("FabLockDays", Type.GetType("System.Int32"))
            .Columns.Add("FabPOLockDays", Type.GetType("System.Int32"))
            .Columns.Add("TrimLockDays", Type.GetType("System.Int32"))
            .Columns.Add("TrimPOLockDays", Type.GetType("System.Int32"))
            .Columns.Add("FabBuyCode", Type.GetType("System.String"))
            .Columns.Add("TrimBuyCode", Type.GetType("System.String"))
            .Columns.Add("FabPoCode", Type.GetType("System.String"))
            .Columns.Add("TrimPoCode", Type.GetType("System.String"))
            .Columns.Add("FabPoNoPrefix", Type.GetType("System.String"))
            .Columns.Add("TrimPoNoPrefix", Type.GetType("System.String"))
            .Columns.Add("FAutoT", Type.GetType("System.String"))
            .Columns.Add("TAutoT", Type.GetType("System.String"))
            .Columns.Add("FSecStock", Type.GetType("System.String"))
            .Columns.Add("TSecStock", Type.GetType("System.String"))
            .Columns.Add("ProcApp", Type.GetType("System.String"))
            .Columns.Add("PreCostApp", Type.GetType("System.String"))
            .Columns.Add("BudgetApp", Type.GetType("System.String"))
            .Columns.Add("InvAuto", Type.GetType("System.String"))
            .Columns.Add("ProdSeq", Type.GetType("System.String"))
            .Columns.Add("Pcs_UomId", Type.GetType("System.Int32"))
            .Columns.Add("FabCostingApprovalRequired", Type.GetType("System.String"))
        End With
        Return UserDt
    End Function

    ''' <summary>
    ''' Returns True when the service accepts the data, False on a service exception or an "Error"
    ''' reply, and Nothing when Validation fails or OpType matches no case. It does not check that a
    ''' company is chosen; the toolbar Save branch does that first.
    ''' </summary>
    Public Function Save()
        If Validation() = False Then Exit Function

        ' A local DataSet holding one table with one row is all that is sent; it hides the UserDs
        ' field inside this method.
        Dim UserDs As New DataSet("tblParameters")

        Dim UserDt As New DataTable
        UserDt = CreateHeaderTable()
        UserDt.Rows.Add(CreateHeaderDataRow(UserDt))
        UserDs.Tables.Add(UserDt)

        Dim objSave As New WovenServ.WovenService
        Dim RetStr As String
        Try
            ' GetXMLDoc turns the DataSet into the XML passed to the service; any exception from
            ' the call, including a SOAP fault, is caught below.
            RetStr = objSave.SaveParameters(GetXMLDoc(UserDs))
        Catch SoapExcep As System.Exception
            Me.Cursor = Cursors.Default
            MsgBox(SoapExcep.Message, MsgBoxStyle.Critical, Me.Text)
            Return False
        Finally
            ' The service proxy is disposed on both paths, after the catch has shown its message.
            objSave.Dispose()
        End Try

        Me.Cursor = Cursors.Default
        ' Only a reply that trims to exactly "Error" counts as failure; any other text, including
        ' an empty reply, is taken as success.
        If Trim(RetStr) <> "Error" Then
            Me.Cursor = Cursors.Default
            ' HistorySave sets OpType to "New" before the Select below reads it.
            HistorySave()
            Select Case OpType
                Case "New"
                    ' When the saved company is the current company in gblCompDet, RetParmeter is
                    ' called with its id before the message is shown.
                    If Val(tbcompany.Tag) = Val(gblCompDet.CompanyId) Then RetParmeter(CLng(Val(gblCompDet.CompanyId)))
                    MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                    tbcompany.Focus()
                    Return True
                Case "Edit"
                    If Val(tbcompany.Tag) = Val(gblCompDet.CompanyId) Then RetParmeter(CLng(Val(gblCompDet.CompanyId)))
                    MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                    tbcompany.Focus()
                    Return True
                Case "Delete"
                    MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                    tbcompany.Focus()
                    Return True
                Case Else
            End Select
        Else
            ' Shows the service's reply text as the error message.
            MsgBox(RetStr, MsgBoxStyle.Critical, Me.Text)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Form-level shortcuts: F8 clicks toolbar button 1 and F9 button 0 by building click arguments
    ''' and calling the toolbar handler, but only while that button is visible. Enter sends Tab so
    ''' it moves focus to the next control.
    ''' </summary>
    Private Sub KeyManipulations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F8 Then
            Dim ar As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                tbrGeneral_ButtonClick(sender, ar)
            End If
        End If

        If e.KeyCode = Keys.F9 Then
            Dim ar As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                tbrGeneral_ButtonClick(sender, ar)
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If

    End Sub

    ''' <summary>
    ''' Blanks fields before a record is loaded. The lock-day boxes and their checkboxes, the
    ''' financial year, the receipt-day boxes and several flags are not touched here; DisplayDetails
    ''' sets those from the record.
    ''' </summary>
    Public Sub ClearControls()
        tbfpod.Text = ""
        tbffpd.Text = ""
        tbfbpd.Text = ""
        tbtpod.Text = ""
        tbtfpd.Text = ""
        tbtbpd.Text = ""
        tbfc.Text = ""
        tbtc.Text = ""
        tbtpc.Text = ""
        tbtoc.Text = ""
        cbfar.Checked = False
        cbtar.Checked = False
        tbfa.Text = ""
        tbtpa.Text = ""
        tbfra.Text = ""
        tbtra.Text = ""
        tbfia.Text = ""
        tbtia.Text = ""
        tboia.Text = ""
        tbic.Text = ""
        tbpic.Text = ""
        txtUOMForPcs.Text = ""
        ' Tag 0 marks that no unit is chosen; CreateHeaderDataRow sends Val of this Tag as
        ' Pcs_UomId.
        txtUOMForPcs.Tag = 0
        tbProdRatio.Text = ""
        TxtFabPoCode.Text = ""
        TxtTrimPoCode.Text = ""
        ChkFabPrefix.Checked = False
        ChkTrimPrefix.Checked = False
        chkjworkapp.Checked = False
        chkprecostapp.Checked = False
        Chkbudapp.Checked = False
        chkFabCostingApprovalRequired.Checked = False
    End Sub

    ''' <summary>
    ''' Loads the parameters of the company whose id is in tbcompany.Tag and copies the first row of
    ''' the first returned table into the controls. The service result is re-read as XML text and
    ''' turned into a DataSet by cnvtToDs; when that DataSet has no tables, the form is left
    ''' cleared. Always returns Nothing.
    ''' </summary>
    Public Function DisplayDetails()
        Dim objMaster As New WovenServ.WovenService
        Dim RetDom As New Xml.XmlDocument

        RetDom.LoadXml(objMaster.RetParameters(tbcompany.Tag).OuterXml)
        UserDs = New DataSet
        UserDs = cnvtToDs(RetDom)

        Dim UserDr As DataRow

        ' Clears first so values from the previously shown company do not stay on screen when the
        ' new record is loaded.
        ClearControls()
        If UserDs.Tables.Count <> 0 Then
            UserDr = UserDs.Tables(0).NewRow
            UserDr = UserDs.Tables(0).Rows(0)

            With UserDs.Tables(0).Rows(0)

                tbcompany.Tag = .Item("CompanyId")
                cboFinyear.Text = .Item("Finyear")
                tbfpod.Text = .Item("FabPoDays")
                tbffpd.Text = .Item("FabFstDays")
                tbfbpd.Text = .Item("FabSndDays")
                tbtpod.Text = .Item("TrimPoDays")
                tbtfpd.Text = .Item("TrimFstDays")
                tbtbpd.Text = .Item("TrimSndDays")
                tbfc.Text = .Item("FabCode")
                tbtc.Text = .Item("TrimCode")
                tbtpc.Text = .Item("PackCode")
                tbtoc.Text = .Item("OtherCode")

                ' Val(...).ToString shows 0 for a missing or non-numeric receipt-day value, while
                ' most other fields take the value as stored.
                fpadays.Text = Val(.Item("FRecDays")).ToString
                tpadays.Text = Val(.Item("TRecDays")).ToString

                ' Zero lock days means no lock. Setting Checked fires CheckedChanged only when the
                ' value changes, so the box is disabled here explicitly in case the checkbox was
                ' already clear. In the other branch, the event enables the box before its text is
                ' set.
                If Val(.Item("FabLockDays")) = 0.0# Then
                    ChkFabLock.Checked = False
                    TxtFabLockDays.Enabled = False
                Else
                    ChkFabLock.Checked = True
                    TxtFabLockDays.Text = .Item("FabLockDays")
                End If

                If Val(.Item("FabPOLockDays")) = 0.0# Then
                    ChkFabPOLock.Checked = False
                    TxtFabPOLockDays.Enabled = False
                Else
                    ChkFabPOLock.Checked = True
                    TxtFabPOLockDays.Text = .Item("FabPOLockDays")
                End If

                If .Item("FabApp") = "Y" Then
                    cbfar.Checked = True
                Else
                    cbfar.Checked = False
                End If

                If .Item("CostUnApproval") = "Y" Then
                    ChkCostingUnapproval.Checked = True
                Else
                    ChkCostingUnapproval.Checked = False
                End If

                If .Item("TrimApp") = "Y" Then
                    cbtar.Checked = True
                Else
                    cbtar.Checked = False
                End If

                tbfa.Text = .Item("FabPoAllow")
                tbtpa.Text = .Item("TrimPoAllow")
                tbfra.Text = .Item("FabRecAllow")
                tbtra.Text = .Item("TrimRecAllow")
                tbfia.Text = .Item("FabIssAllow")
                tbtia.Text = .Item("TrimIssAllow")
                tboia.Text = .Item("OtherIssAllow")
                tbic.Text = .Item("InvCode")
                tbpic.Text = .Item("ProCode")
                txtUOMForPcs.Text = .Item("SampCode")
                TxtFabPoCode.Text = .Item("FabPoCode")
                TxtTrimPoCode.Text = .Item("TrimPoCode")
                tbProdRatio.Text = .Item("ProEfficiency")


                ' Same rule as the fabric locks: zero trim lock days reads back as unlocked.
                If Val(.Item("TrimLockDays")) = 0.0# Then
                    ChkTrimLock.Checked = False
                    TxtTrimLockDays.Enabled = False
                Else
                    ChkTrimLock.Checked = True
                    TxtTrimLockDays.Text = .Item("TrimLockDays")
                End If

                If Val(.Item("TrimPOLockDays")) = 0.0# Then
                    ChkTrimPOLock.Checked = False
                    TxtTrimPOLockDays.Enabled = False
                Else
                    ChkTrimPOLock.Checked = True
                    TxtTrimPOLockDays.Text = .Item("TrimPOLockDays")
                End If

                ' These flags are trimmed before comparing, so a padded "Y " still checks the box;
                ' the flags above and below are compared untrimmed.
                If Trim(.Item("FabBuyCode")) = "Y" Then
                    chkFabBuyCode.Checked = True
                Else
                    chkFabBuyCode.Checked = False
                End If

                If Trim(.Item("InvAuto")) = "Y" Then
                    ChkInvAuto.Checked = True
                Else
                    ChkInvAuto.Checked = False
                End If

                If Trim(.Item("TrimBuyCode")) = "Y" Then
                    chkTrimBuyCode.Checked = True
                Else
                    chkTrimBuyCode.Checked = False
                End If

                If Trim(.Item("FabPoNoPrefix")) = "Y" Then
                    ChkFabPrefix.Checked = True
                Else
                    ChkFabPrefix.Checked = False
                End If

                If Trim(.Item("TrimPoNoPrefix")) = "Y" Then
                    ChkTrimPrefix.Checked = True
                Else
                    ChkTrimPrefix.Checked = False
                End If

                ChkFabAutoMaster.Checked = IIf(.Item("FAutoT") = "Y", True, False)
                ChkFSecStock.Checked = IIf(.Item("FSecStock") = "Y", True, False)

                chkjworkapp.Checked = IIf(.Item("ProcApp") = "Y", True, False)
                chkprecostapp.Checked = IIf(.Item("PreCostApp") = "Y", True, False)
                Chkbudapp.Checked = IIf(.Item("BudgetApp") = "Y", True, False)
                ChkProdSeq.Checked = IIf(.Item("ProdSeq") = "Y", True, False)
                ' The unit box ends with the record's UomCode, replacing the SampCode value set
                ' above. Its Tag gets the unit id that CreateHeaderDataRow sends back as
                ' Pcs_UomId.
                txtUOMForPcs.Text = Trim(.Item("UomCode"))
                txtUOMForPcs.Tag = Val(.Item("Pcs_UOMId"))
                chkFabCostingApprovalRequired.Checked = IIf(.Item("FabCostingApprovalRequired") = "Y", True, False)
            End With
        End If

        tbcompany.Focus()
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens the company search with co as the starting text. On confirmation it stores the id in
    ''' tbcompany.Tag and the name in its text and returns True; otherwise it returns the default
    ''' False and leaves the box unchanged.
    ''' </summary>
    Public Function HelpShowCompany(Optional ByVal co As String = "") As Boolean
        Dim ch As New clsGblSearch
        Dim c As clsGblSearch.CompanyType

        c = ch.CompanyHelp(co)

        If c.Ret = True Then
            tbcompany.Tag = c.CompanyId
            tbcompany.Text = c.Company
            Return True
        Else
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' 113 is F2 and 13 is Enter: F2 opens the search unfiltered, while Enter seeds it with the
    ''' typed name. After a pick, the record is loaded and Tab moves on. Backspace or Delete drops
    ''' the whole selection, setting the Tag to 0 so a half-edited name cannot keep an old id.
    ''' </summary>
    Private Sub tbCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbcompany.KeyDown
        Dim ret As Boolean
        If e.KeyCode = 113 Then
            ret = HelpShowCompany()
            If ret = True Then
                DisplayDetails()
                SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = 13 Then
            ret = HelpShowCompany(Trim(tbcompany.Text))
            If ret = True Then
                DisplayDetails()
                SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            tbcompany.Tag = 0
            tbcompany.Text = ""
        End If
    End Sub


    'Tool bar 
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Dispatches on the clicked button's Tag string; unknown tags do nothing.
        Dim CH As clsGblSearch
        Dim c As clsGblSearch.CompanyType

        Select Case e.Button.Tag
            Case "Exit"
                Me.Close()
            Case "Save"
                ' Val of an unset or cleared Tag is 0, so saving is refused until a company is
                ' picked.
                If Val(tbcompany.Tag) = 0 Then
                    MsgBox("Please Select A Company !", MsgBoxStyle.Critical, Me.Text)
                    tbcompany.Focus()
                    Exit Sub
                Else
                    Save()
                    ' RetParmeter is called with the selected id after Save returns, whatever Save
                    ' reported.
                    RetParmeter(tbcompany.Tag)
                End If
            ' Same search as F2, but without the Tab that follows a keyboard pick.
            Case "Help"
                CH = New clsGblSearch
                c = CH.CompanyHelp()
                If c.Ret = True Then
                    tbcompany.Tag = c.CompanyId
                    tbcompany.Text = c.Company
                    DisplayDetails()
                End If
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Runs Init when the form loads, so the numeric checks and OpType are in place before any
    ''' save.
    ''' </summary>
    Private Sub FrmDcOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    ''' <summary>
    ''' Clicking the label opens the company search like F2 and loads the chosen company.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        If HelpShowCompany() = True Then DisplayDetails()
    End Sub

    ''' <summary>
    ''' Attached by Init to LostFocus of the numeric boxes, not to tbcompany. A blank box becomes
    ''' "0"; text that IsNumeric rejects raises a message ending with the box's Name and returns
    ''' focus to it. Example: leaving tbfa as "" gives "0", "2.5" is kept, and "2x" shows "Entered
    ''' Value is Not Numeric !tbfa".
    ''' </summary>
    Private Sub tbcompany_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim obj As TextBox
        obj = CType(sender, TextBox)
        If obj.Text = "" Then
            obj.Text = "0"
        ElseIf Not (IsNumeric(Trim(obj.Text))) Then
            MsgBox("Entered Value is Not Numeric !" & obj.Name, MsgBoxStyle.Critical, Me.Text)
            obj.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub tbProdRatio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbProdRatio.KeyPress
        ' Digits, "-" and Backspace (code 8) pass through. Enter (code 13) is swallowed with no
        ' "-". Any other key is swallowed and becomes a "-" at the end, so typing "50 70" gives "50-70".
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or (e.KeyChar = "-") Or (AscW(e.KeyChar) = 8) Then Exit Sub
        If AscW(e.KeyChar) = 13 Then e.Handled = True : Exit Sub
        e.Handled = True
        Me.tbProdRatio.Text = tbProdRatio.Text + "-"
        ' Assigning Text moves the caret to the start, so it is put back at the end for the next
        ' key.
        Me.tbProdRatio.Select(Me.tbProdRatio.Text.Length, 0)
    End Sub

    ''' <summary>
    ''' Checking enables the day box. Unchecking clears and disables it, so CreateHeaderDataRow
    ''' sends 0, the value DisplayDetails reads as unlocked. The three handlers below follow the
    ''' same pattern.
    ''' </summary>
    Private Sub ChkFabLock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkFabLock.CheckedChanged
        If ChkFabLock.Checked = True Then
            TxtFabLockDays.Enabled = True
        Else
            TxtFabLockDays.Clear()
            TxtFabLockDays.Enabled = False
        End If
    End Sub

    Private Sub ChkFabPOLock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkFabPOLock.CheckedChanged
        If ChkFabPOLock.Checked = True Then
            TxtFabPOLockDays.Enabled = True
        Else
            TxtFabPOLockDays.Clear()
            TxtFabPOLockDays.Enabled = False
        End If
    End Sub

    Private Sub ChkTrimLock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTrimLock.CheckedChanged
        If ChkTrimLock.Checked = True Then
            TxtTrimLockDays.Enabled = True
        Else
            TxtTrimLockDays.Clear()
            TxtTrimLockDays.Enabled = False
        End If
    End Sub

    Private Sub ChkTrimPOLock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTrimPOLock.CheckedChanged
        If ChkTrimPOLock.Checked = True Then
            TxtTrimPOLockDays.Enabled = True
        Else
            TxtTrimPOLockDays.Clear()
            TxtTrimPOLockDays.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checks the four lock settings in order and stops at the first checked lock whose day box
    ''' gives Val 0, showing a message and focusing that box. The result stays at its default False
    ''' unless every check passes. Example: ChkTrimLock checked with "abc" fails, because Val("abc")
    ''' is 0.
    ''' </summary>
    Public Function Validation() As Boolean
        If ChkFabLock.Checked = True And Val(TxtFabLockDays.Text) = 0.0# Then
            MsgBox("Please Enter the Fabric Lock Days", MsgBoxStyle.Critical, Me.Text)
            TxtFabLockDays.Focus()
            Exit Function
        End If

        If ChkFabPOLock.Checked = True And Val(TxtFabPOLockDays.Text) = 0.0# Then
            MsgBox("Please Enter the Fabric PO Lock Days", MsgBoxStyle.Critical, Me.Text)
            TxtFabPOLockDays.Focus()
            Exit Function
        End If

        If ChkTrimLock.Checked = True And Val(TxtTrimLockDays.Text) = 0.0# Then
            MsgBox("Please Enter the Trim Lock Days", MsgBoxStyle.Critical, Me.Text)
            TxtTrimLockDays.Focus()
            Exit Function
        End If

        If ChkTrimPOLock.Checked = True And Val(TxtTrimPOLockDays.Text) = 0.0# Then
            MsgBox("Please Enter the Trim PO Lock Days", MsgBoxStyle.Critical, Me.Text)
            TxtTrimPOLockDays.Focus()
            Exit Function
        End If
        Validation = True
    End Function

    ''' <summary>
    ''' Enables the fabric PO code box only while the prefix is on. Unchecking keeps its text, and
    ''' CreateHeaderDataRow still sends that text as FabPoCode.
    ''' </summary>
    Private Sub ChkFabPrefix_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkFabPrefix.CheckedChanged
        If ChkFabPrefix.Checked = True Then
            TxtFabPoCode.Enabled = True
        Else
            TxtFabPoCode.Enabled = False
        End If
    End Sub

    Private Sub ChkTrimPrefix_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTrimPrefix.CheckedChanged
        If ChkTrimPrefix.Checked = True Then
            TxtTrimPoCode.Enabled = True
        Else
            TxtTrimPoCode.Enabled = False
        End If
    End Sub

    Private Sub tbProdRatio_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbProdRatio.TextChanged

    End Sub

    ''' <summary>
    ''' Builds an F2 key event and passes it to the unit box handler, so clicking the label opens
    ''' the same unit search.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPcsUomCode.Click
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtUOMForPcs_KeyDown(sender, e1)
    End Sub

    ''' <summary>
    ''' Opens the UOM master search, seeded with strDeflt and the search mode IntSearchby, and does
    ''' so only while OpType is "New". A confirmed pick sets the unit code as text and its id as
    ''' Tag, then focuses the box. An exception is shown as an information message instead of
    ''' propagating.
    ''' </summary>
    Private Sub UOMHelp(ByVal strDeflt As String, Optional ByVal IntSearchby As Integer = 1)
        If OpType <> "New" Then Exit Sub

        Dim ch As New clsGblSearch()
        Dim c As clsGblSearch.UOMType
        c = New clsGblSearch.UOMType
        Dim strExprs As String = ""
        Try
            c = ch.UOMMasterHelp(strExprs, "UOM Master", Trim(strDeflt), IntSearchby, "UOM")

            If c.Ret = True Then
                txtUOMForPcs.Text = Trim(c.UOMCode)
                txtUOMForPcs.Tag = Val(c.UOMId)
                txtUOMForPcs.Focus()
            End If
            c = Nothing
            ch = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' 113 is F2; no other key opens the unit search.
    ''' </summary>
    Private Sub txtUOMForPcs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOMForPcs.KeyDown
        If e.KeyCode = 113 Then
            UOMHelp(Trim(txtUOMForPcs.Text), 1)
        End If
    End Sub

    Private Sub txtUOMForPcs_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUOMForPcs.TextChanged

    End Sub
    ''' <summary>
    ''' Records the save in the history through the shared History_ values and SaveHistory. OpType
    ''' is reset to "New" first, so the entry's transaction type is "New" and the form is left in
    ''' that state.
    ''' </summary>
    Private Sub HistorySave()
        Me.OpType = "New"
        History_Form_Id = 1
        History_Transaction_Comments = "Company : " & Trim(tbcompany.Text)
        History_Transaction_Type = OpType
        ' Uses at most the first 200 characters of the note typed through LabelTrackChanges.
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
        SaveHistory()
    End Sub
    ''' <summary>
    ''' Stores the typed change note in the label's Tag for the next HistorySave; cancelling the
    ''' prompt leaves an empty string.
    ''' </summary>
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

End Class
