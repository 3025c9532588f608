' Looks up a company, buyer or general account through a help dialog and fills the master form
' from the chosen record. The form's Tag ("C", "B" or "G") sets the mode: it decides which fields
' and tab pages Load shows and which grid is loaded after a retrieval. For buyers and general
' accounts, the chosen id is held in txtName.Tag. It is sent to WovenService, the returned XML is
' turned into a DataSet by GetDataSet, and the first row of the first table fills the controls.
' The toolbar is then switched to edit/delete state, and buttons 2 and 9 are hidden as needed.
Imports System.Xml

Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtVATNo As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabBank As System.Windows.Forms.TabPage
    Friend WithEvents TabCountry As System.Windows.Forms.TabPage
    Friend WithEvents TabCategory As System.Windows.Forms.TabPage
    Friend WithEvents PnlMailSetting As System.Windows.Forms.Panel
    Friend WithEvents txtGBPIBANCode As System.Windows.Forms.TextBox
    Friend WithEvents txtEUROIBANCode As System.Windows.Forms.TextBox
    Friend WithEvents txtSWIFTCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyBank As System.Windows.Forms.Label
    Friend WithEvents txtCompanyBank As System.Windows.Forms.TextBox
    Friend WithEvents txtUSDIBANCode As System.Windows.Forms.TextBox
    Friend WithEvents txtAccNo As System.Windows.Forms.TextBox
    Friend WithEvents txtRegNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents TabRegandVAT As System.Windows.Forms.TabPage
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents txtFocus As System.Windows.Forms.TextBox
    Friend WithEvents txtCapacity As System.Windows.Forms.TextBox
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents txtWebSite As System.Windows.Forms.TextBox
    Friend WithEvents txtMailId As System.Windows.Forms.TextBox
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCellNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSBINo As System.Windows.Forms.TextBox
    Friend WithEvents txtIACNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCentralTaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAreaCode As System.Windows.Forms.TextBox
    Friend WithEvents txtSalesTaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents txtPin As System.Windows.Forms.TextBox
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox

#Region "Add Count and Category"

    ''' <summary>
    ''' Fills only the company box. The company name goes into txtCompany.Text and its id, converted
    ''' with Val, goes into txtCompany.Tag. The empty string passes no filter to the help search.
    ''' The wait cursor is shown only while the help dialog runs.
    ''' </summary>
    Private Sub rBankCompanyDet()
        Dim MasterXmlDoc As XmlDocument = New XmlDocument
        Dim WSMaster As WovenServ.WovenService = New WovenServ.WovenService
        Dim MasterDS As DataSet = New DataSet
        Dim gblSearch As New clsGblSearch
        Dim CompanyType As New clsGblSearch.CompanyType

        Cursor = Cursors.WaitCursor
        CompanyType = gblSearch.CompanyHelp("")
        Cursor = Cursors.Default

        ' When the dialog returns Ret = False, both the text and the Tag of txtCompany keep their
        ' previous values.
        If CompanyType.Ret = True Then
            txtCompany.Text = Trim(CompanyType.Company)
            txtCompany.Tag = Val(CompanyType.CompanyId)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Fetching buyer details takes two steps. BuyerHelp picks a buyer, then rBuyerDet on the
    ''' service is called with that id. Any exception from either step is shown in a message box and
    ''' ends the method, leaving the form unchanged.
    ''' </summary>
    Private Sub rBuyerDet()
        Dim strSql As String
        Dim MasterXmlDoc As XmlDocument = New XmlDocument
        Dim WSMaster As WovenServ.WovenService = New WovenServ.WovenService
        Dim MasterDS As DataSet = New DataSet
        Dim gblSearch As New clsGblSearch
        Dim BuyerType As New clsGblSearch.BuyerType


        Try
            BuyerType = gblSearch.BuyerHelp("", False, 0)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End Try
        Cursor = Cursors.Default

        If BuyerType.Ret = True Then
            txtName.Text = Trim(BuyerType.Buyer)
            ' The id is stored here as a trimmed string. The service call below converts it back
            ' with Val, and non-numeric text would become 0.
            txtName.Tag = Trim(BuyerType.BuyerId)
        Else
            gblSearch = Nothing
            BuyerType = Nothing
            Exit Sub
        End If
        gblSearch = Nothing
        BuyerType = Nothing
        Try
            strSql = WSMaster.rBuyerDet(Val(txtName.Tag)).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End Try
        ' If the first table has no rows, the form is reset with Init. Otherwise every table is
        ' visited in turn.
        MasterDS = GetDataSet(strSql, "")
        If MasterDS.Tables(0).Rows.Count = 0 Then
            Cursor = Cursors.Default
            MsgBox("Buyer Details Not Found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Text)
            Init()
        Else
            Dim i As Integer
            With MasterDS
                For i = 0 To .Tables.Count - 1
                    ' Each table is renamed to the value in its first row's first column. For
                    ' example, if that cell holds "AlreadyExists", the table takes that name. The
                    ' Contains test runs right after each rename, so once any table carries that
                    ' name, later visits hide button 2 instead of filling the fields.
                    .Tables(i).TableName = .Tables(i).Rows(0).Item(0)
                    If .Tables.Contains("AlreadyExists") = True Then
                        If Trim(.Tables(i).TableName) = "AlreadyExists" Then tbrGeneral.Buttons(2).Visible = False
                    Else
                        ' The fields are always read from Tables(0).Rows(0), whichever table i is
                        ' being visited, so this block can run once for every table.
                        With .Tables(0).Rows(0)
                            txtName.Text = Trim(.Item("Buyer"))
                            txtName.Tag = Val(.Item("BuyerId"))
                            txtShortCode.Text = Trim(.Item("ShCode"))
                            txtAddr1.Text = Trim(.Item("Addr1"))
                            txtAddr2.Text = Trim(.Item("Addr2"))
                            txtAddr3.Text = Trim(.Item("Addr3"))
                            txtArea.Text = Trim(.Item("Area"))
                            txtCity.Text = Trim(.Item("City"))
                            txtState.Text = Trim(.Item("State"))
                            txtCountry.Text = Trim(.Item("Country"))
                            txtPin.Text = Trim(.Item("PinCode"))
                            txtTel.Text = Trim(.Item("Tel"))
                            txtCellNo.Text = Trim(.Item("Cell"))
                            txtFaxNo.Text = Trim(.Item("Fax"))
                            txtContact.Text = Trim(.Item("Person"))
                            txtMailId.Text = Trim(.Item("MailId"))
                            txtWebSite.Text = Trim(.Item("WebSite"))
                            txtSalesTaxNo.Text = Trim(.Item("STaxNo"))
                            ' Here the CTaxNo column fills txtVATNo, whereas rGeneralDet puts the
                            ' same column into txtCentralTaxNo.
                            txtVATNo.Text = Trim(.Item("CTaxNo"))
                            txtAreaCode.Text = Trim(.Item("AreaCode"))
                            txtIACNo.Text = Trim(.Item("IACNo"))
                            txtSBINo.Text = Trim(.Item("SBINo"))
                            txtRegNo.Text = Trim(.Item("RegNo"))
                            txtType.Text = Trim(.Item("Agent"))
                            txtType.Tag = Val(.Item("AgentId"))
                            txtPanno.Text = Trim(.Item("Importer"))
                            txtPanno.Tag = Val(.Item("ImporterId"))
                            TxtBuyerGrp.Text = Trim(.Item("GBuyer"))
                            TxtBuyerGrp.Tag = Val(.Item("GBuyerId"))
                            ' Val turns LeadDays into a number, so a non-numeric value is shown as
                            ' 0.
                            TxtLeadDays.Text = Val(.Item("LeadDays"))
                        End With
                        ' Tag = "B" is evaluated first, and Trim turns the Boolean into the text
                        ' "True" or "False". If converts that text back, so the country grid is
                        ' loaded only in buyer mode.
                        If Trim(Tag = "B") Then LoadCountryinGrid(Val(txtName.Tag))
                        ToolbarWhenEditOrDelete(tbrGeneral)
                    End If
                Next
            End With
            ' Button 9 is hidden once a record is shown. Load makes it visible again.
            tbrGeneral.Buttons(9).Visible = False
            Cursor = Cursors.Default
            txtFocus.Focus()
        End If
    End Sub

    ''' <summary>
    ''' General accounts use the same fetch, fill and toolbar sequence as buyers. The help search is
    ''' filtered by account type and by the combo's Type. Once GeneralMasterHelp returns True, the
    ''' code relies on txtName.Tag holding the chosen account id.
    ''' </summary>
    Private Sub rGeneralDet()
        Dim strSql As String
        Dim MasterXmlDoc As XmlDocument = New XmlDocument
        Dim WSMaster As WovenServ.WovenService = New WovenServ.WovenService
        Dim MasterDS As DataSet = New DataSet
        Dim gblSearch As New clsGblSearch
        Dim Condition As String

        ' Single quotes are doubled so that a value like O'Neil becomes O''Neil inside the SQL
        ' literal. With Tag "B" and the combo on "Buyer", Condition becomes " and G.AccType='B'
        ' and G.Type='Buyer'". When Tag is empty, Condition starts as Nothing, which concatenates
        ' as an empty string.
        If Len(txtType.Tag) > 0 Then Condition = " and G.AccType='" & Replace(Trim(txtType.Tag), "'", "''") & "'"
        Condition = Condition & " and G.Type='" & Replace(Trim(cbotype.SelectedItem), "'", "''") & "'"

        If GeneralMasterHelp(Trim(txtName.Text), Condition) = False Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Try
            strSql = WSMaster.rGeneralDet(Val(txtName.Tag)).OuterXml
            ' The service reference is released on both the success path and the error path.
            WSMaster = Nothing
        Catch ex As Exception
            Cursor = Cursors.Default
            WSMaster = Nothing
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End Try
        MasterDS = GetDataSet(strSql, "")
        If MasterDS.Tables(0).Rows.Count = 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Text)
            Init()
        Else
            With MasterDS
                With .Tables(0).Rows(0)
                    txtName.Text = Trim(.Item("AccName"))
                    txtName.Tag = Val(.Item("AccId"))
                    txtShortCode.Text = Trim(.Item("ShCode"))
                    txtAddr1.Text = Trim(.Item("Addr1"))
                    txtAddr2.Text = Trim(.Item("Addr2"))
                    txtAddr3.Text = Trim(.Item("Addr3"))
                    txtArea.Text = Trim(.Item("Area"))
                    txtCity.Text = Trim(.Item("City"))
                    txtState.Text = Trim(.Item("State"))
                    txtCountry.Text = Trim(.Item("Country"))
                    txtPin.Text = Trim(.Item("PinCode"))
                    txtTel.Text = Trim(.Item("Tel"))
                    txtCellNo.Text = Trim(.Item("Cell"))
                    txtFaxNo.Text = Trim(.Item("Fax"))
                    txtContact.Text = Trim(.Item("Person"))
                    txtMailId.Text = Trim(.Item("MailId"))
                    txtWebSite.Text = Trim(.Item("WebSite"))
                    txtSalesTaxNo.Text = Trim(.Item("STaxNo"))
                    txtCentralTaxNo.Text = Trim(.Item("CTaxNo"))
                    txtAreaCode.Text = Trim(.Item("AreaCode"))
                    txtIACNo.Text = Trim(.Item("IACNo"))
                    txtSBINo.Text = Trim(.Item("SBINo"))
                    txtRegNo.Text = Trim(.Item("RegNo"))
                    txtType.Text = Trim(.Item("MasterType"))
                    txtType.Tag = Trim(.Item("AccType"))
                    ' Val is applied to UnitPerProd, so a missing or non-numeric value shows as 0.
                    txtCapacity.Text = Val(.Item("UnitPerProd"))
                    TxtTinNo.Text = Trim(.Item("STINNo"))
                    ' For bank accounts (AccType "B"), the combo is reloaded with the bank type
                    ' list, and the bank, IBAN and company fields are filled.
                    If Trim(txtType.Tag) = "B" Then
                        LoadCboTypeBank()

                        ' The index mapping assumes LoadCboTypeBank puts Buyer, Factory and
                        ' Supplier at positions 1 to 3. Any other Type selects item 0.
                        If Trim(.Item("Type")) = "Buyer" Then
                            cbotype.SelectedIndex = 1
                        ElseIf Trim(.Item("Type")) = "Factory" Then
                            cbotype.SelectedIndex = 2
                        ElseIf Trim(.Item("Type")) = "Supplier" Then
                            cbotype.SelectedIndex = 3
                        Else
                            cbotype.SelectedIndex = 0
                        End If
                        txtVATNo.Text = Trim(.Item("VATNo"))
                        txtEUROIBANCode.Text = Trim(.Item("EUROIBANCode"))
                        txtGBPIBANCode.Text = Trim(.Item("GBPIBANCode"))
                        txtSWIFTCode.Text = Trim(.Item("SwiftCode"))
                        txtUSDIBANCode.Text = Trim(.Item("USDIBANCode"))
                        txtAccNo.Text = Trim(.Item("AccNo"))
                        txtCompany.Text = Trim(.Item("Company"))
                        txtCompany.Tag = Val(.Item("CompanyId"))

                    Else
                        ' For non-bank accounts, item 1 is chosen when Type is "IMPORT" in any
                        ' letter case, and item 0 otherwise. The bank fields are cleared and the
                        ' company Tag is set to 0, so nothing left over from a previously shown
                        ' bank account remains.
                        cbotype.SelectedIndex = IIf(UCase(.Item("Type")) = "IMPORT", 1, 0)
                        txtVATNo.Text = ""
                        txtEUROIBANCode.Text = ""
                        txtGBPIBANCode.Text = ""
                        txtSWIFTCode.Text = ""
                        txtUSDIBANCode.Text = ""
                        txtAccNo.Text = ""
                        txtCompany.Text = ""
                        txtCompany.Tag = 0
                        txtVATNo.ReadOnly = False


                    End If
                End With
                ' This uses the same Trim(Boolean) idiom as in rBuyerDet, so the category grid
                ' loads only when the form Tag is "G".
                If Trim(Tag = "G") Then LoadCategoryinGrid(Val(txtName.Tag))
                ToolbarWhenEditOrDelete(tbrGeneral)
                ' This check comes after ToolbarWhenEditOrDelete, so when Check4Del returns True
                ' for this id on MstvAcc, hiding button 2 is the final state of that button.
                If Check4Del("MstvAcc", Val(txtName.Tag)) Then tbrGeneral.Buttons(2).Visible = False
                tbrGeneral.Buttons(9).Visible = False
                Cursor = Cursors.Default
                txtFocus.Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Load sets up the form for its mode. It populates and resets the controls, then runs the
    ''' handler for toolbar button 0 when that button is visible. After that it adjusts the panels,
    ''' loads the bank, country and category list views, and removes the tab pages that do not apply
    ''' to the mode.
    ''' </summary>
    Private Sub frmMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim e1 As ToolBarButtonClickEventArgs

        PopulateControl(Tag)
        Init()

        ' The handler is called directly with event arguments built for button 0, as if that
        ' button had been clicked.
        e1 = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
        If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick((sender), e1)
        tbrGeneral.Buttons(9).Visible = True

        ' Company mode shows the PF, ESI, mail-setting and company-bank controls.
        If Tag = "C" Then
            Panel1.Height = txtPFCode.Top + txtPFCode.Height + 5
            lblPFCode.Visible = True
            txtPFCode.Visible = True
            PnlMailSetting.Visible = True
            lblESICode.Visible = True
            txtESICode.Visible = True

            ' This fixed height replaces the height computed from txtPFCode a few lines above.
            Panel1.Height = 608
            lblCompanyBank.Visible = True
            txtCompanyBank.Visible = True
        End If

        Panel6.Visible = False
        If Tag = "G" Then txtType.Focus()

        LoadBanksinListView("New")
        LoadCountryinListView("New")
        LoadCategoryinListView("New")
        ' "C" keeps the bank and registration/VAT tabs. "B" keeps the country and category tabs.
        ' "G" keeps only the category tab among these. Any other Tag removes none of them.
        Select Case Me.Tag
            Case "C"
                TabControl1.TabPages.Remove(TabCountry)
                TabControl1.TabPages.Remove(TabCategory)
            Case "B"
                TabControl1.TabPages.Remove(TabBank)
                TabControl1.TabPages.Remove(TabRegandVAT)
            Case "G"
                TabControl1.TabPages.Remove(TabBank)
                TabControl1.TabPages.Remove(TabCountry)
                TabControl1.TabPages.Remove(TabRegandVAT)
        End Select
        ' The change-tracking text is cleared last, so nothing set during the loading steps above
        ' is left in it.
        History_TrackChanges = ""
    End Sub
#End Region

End Class
