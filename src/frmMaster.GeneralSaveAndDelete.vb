' Saves and deletes records on the master form in three modes chosen by the form's Tag ("C", "B"
' or "G"), and handles the account-type lookup that drives the general-mode fields. Save runs
' validation and history first, then calls the save for the current mode. The general save and the
' bank and registration helpers copy text boxes and spread-grid rows into typed DataTables, put
' them in a DataSet, turn it into an XmlDocument with GetXMLDoc, and pass it to one WovenService
' call. The save and delete services reply with a string that is empty on success and otherwise
' holds the message shown to the user. txtName.Tag carries the record id, and txtType.Tag carries
' the code picked in AccountTypeHelp, which later decides which columns rGenMstSave fills.
Imports Target.clsMain
Imports Target.Database.clsDataBse
Imports System.Data.SqlClient

Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves a general-mode record in a single rGenMstSave service call. The call carries one
    ''' header row (tblGenMst), the ticked banks (tblBankAssignDtl) and the ticked categories
    ''' (tblCategoryAssignDtl) together in one XML document. On success the form is reset with Init.
    ''' </summary>
    Private Sub rGenMstSave()
        Dim strGenMstId As String
        Dim objWovenLoom As WovenServ.WovenService
        Dim wsXml As String
        Dim dr As DataRow
        Dim dsGage As New DataSet("General")
        Dim dtGage As DataTable
        Dim xdXML As New Xml.XmlDocument

        Me.Cursor = Cursors.WaitCursor

        ' The column types fix the row's shape; the Int64 columns only take numbers, which is why
        ' ids and capacity pass through Val before being stored.
        dtGage = New DataTable("tblGenMst")
        With dtGage
            .Columns.Add("AccId", Type.GetType("System.Int64"))
            .Columns.Add("AccName", Type.GetType("System.String"))
            .Columns.Add("ShCode", Type.GetType("System.String"))
            .Columns.Add("Addr1", Type.GetType("System.String"))
            .Columns.Add("Addr2", Type.GetType("System.String"))
            .Columns.Add("Addr3", Type.GetType("System.String"))
            .Columns.Add("Area", Type.GetType("System.String"))
            .Columns.Add("City", Type.GetType("System.String"))
            .Columns.Add("State", Type.GetType("System.String"))
            .Columns.Add("Country", Type.GetType("System.String"))
            .Columns.Add("PinCode", Type.GetType("System.String"))
            .Columns.Add("Tel", Type.GetType("System.String"))
            .Columns.Add("Cell", Type.GetType("System.String"))
            .Columns.Add("Fax", Type.GetType("System.String"))
            .Columns.Add("Person", Type.GetType("System.String"))
            .Columns.Add("MailId", Type.GetType("System.String"))
            .Columns.Add("WebSite", Type.GetType("System.String"))
            .Columns.Add("STaxNo", Type.GetType("System.String"))
            .Columns.Add("CTaxNo", Type.GetType("System.String"))
            .Columns.Add("IACNo", Type.GetType("System.String"))
            .Columns.Add("SBINo", Type.GetType("System.String"))
            .Columns.Add("RegNo", Type.GetType("System.String"))
            .Columns.Add("AreaCode", Type.GetType("System.String"))
            .Columns.Add("AccType", Type.GetType("System.String"))
            .Columns.Add("UnitPerProd", Type.GetType("System.Int64"))
            .Columns.Add("Optype", Type.GetType("System.String"))
            .Columns.Add("STINNo", Type.GetType("System.String"))
            .Columns.Add("type", Type.GetType("System.String"))
            .Columns.Add("VATNo", Type.GetType("System.String"))
            .Columns.Add("EUROIBANCode", Type.GetType("System.String"))
            .Columns.Add("GBPIBANCode", Type.GetType("System.String"))
            .Columns.Add("SwiftCode", Type.GetType("System.String"))
            .Columns.Add("USDIBANCode", Type.GetType("System.String"))
            .Columns.Add("AccNo", Type.GetType("System.String"))
            .Columns.Add("CompanyId", Type.GetType("System.Int64"))
        End With

        dr = dtGage.NewRow()

        ' Val gives 0 for a blank or non-numeric Tag, so a record with no id yet goes out with
        ' AccId 0.
        dr("AccId") = Val(txtName.Tag)
        dr("AccName") = Trim(txtName.Text)
        dr("ShCode") = Trim(txtShortCode.Text)
        dr("Addr1") = Trim(txtAddr1.Text)
        dr("Addr2") = Trim(txtAddr2.Text)
        dr("Addr3") = Trim(txtAddr3.Text)
        dr("Area") = Trim(txtArea.Text)
        dr("City") = Trim(txtCity.Text)
        dr("State") = Trim(txtState.Text)
        dr("Country") = Trim(txtCountry.Text)
        dr("PinCode") = Trim(txtPin.Text)
        dr("AreaCode") = Trim(txtAreaCode.Text)
        dr("Tel") = Trim(txtTel.Text)
        dr("Cell") = Trim(txtCellNo.Text)
        dr("Fax") = Trim(txtFaxNo.Text)
        dr("Person") = Trim(txtContact.Text)
        dr("MailId") = Trim(txtMailId.Text)
        dr("WebSite") = Trim(txtWebSite.Text)
        dr("STaxNo") = Trim(txtSalesTaxNo.Text)
        dr("CTaxNo") = Trim(txtCentralTaxNo.Text)
        dr("IACNo") = Trim(txtIACNo.Text)
        dr("SBINo") = Trim(txtSBINo.Text)
        dr("RegNo") = Trim(txtRegNo.Text)
        ' The account-type code comes from txtType.Tag, which AccountTypeHelp sets, not from the
        ' visible text; the same code chooses the branch below.
        dr("AccType") = Trim(txtType.Tag)
        ' Val reads only leading digits, e.g. "12 pcs" becomes 12 and "abc" becomes 0.
        dr("UnitPerProd") = Val(txtCapacity.Text)
        dr("OpType") = Trim(OpType)
        dr("STINNo") = Trim(TxtTinNo.Text)

        ' Only type "B" keeps the bank and company fields. For every other type they are blanked
        ' and CompanyId is set to 0, so every column still gets a value.
        If Trim(txtType.Tag) = "B" Then
            ' Stores the combo text as shown, which for type "B" is one of the entries added by
            ' LoadCboTypeBank.
            dr("Type") = cbotype.Text
            dr("VATNo") = Trim(txtVATNo.Text)
            dr("EUROIBANCode") = Trim(txtEUROIBANCode.Text)
            dr("GBPIBANCode") = Trim(txtGBPIBANCode.Text)
            dr("SwiftCode") = Trim(txtSWIFTCode.Text)
            dr("USDIBANCode") = Trim(txtUSDIBANCode.Text)
            dr("AccNo") = Trim(txtAccNo.Text)
            dr("CompanyId") = Val(txtCompany.Tag)
        Else
            ' Maps index 0 to "Local" and any other index to "Import", matching the order in which
            ' LoadCboTypeDefault fills the combo.
            dr("Type") = IIf(cbotype.SelectedIndex = 0, "Local", "Import")
            dr("VATNo") = ""
            dr("EUROIBANCode") = ""
            dr("GBPIBANCode") = ""
            dr("SwiftCode") = ""
            dr("USDIBANCode") = ""
            dr("AccNo") = ""
            dr("CompanyId") = 0
        End If

        dtGage.Rows.Add(dr)

        ' The header table is added before dtGage is reused for the next table; the DataSet keeps
        ' its own reference to each table added.
        dsGage.Tables.Add(dtGage)


        ' Bank assignments: one row for each grid row whose first cell has a positive bank id in
        ' its CellTag.
        dtGage = New DataTable("tblBankAssignDtl")
        With dtGage
            .Columns.Add("CompanyId", Type.GetType("System.Int64"))
            .Columns.Add("BuyerId", Type.GetType("System.Int64"))
            .Columns.Add("GenId", Type.GetType("System.Int64"))
            .Columns.Add("BankId", Type.GetType("System.Int64"))
            .Columns.Add("Slno", Type.GetType("System.Int64"))
        End With

        Dim intGageSl, intRowSl As Integer
        intGageSl = 0
        Dim grdGage As AxFPSpreadADO.AxfpSpread


        ' Row and Col must be set before CellTag is read, because the spread control exposes only
        ' its current cell. Example: if rows 1 and 3 carry bank ids 5 and 9 and row 2 has no tag,
        ' two rows are written, with Slno 1 and 2.
        For intRowSl = 1 To GridBankDetails.MaxRows
            grdGage = GridBankDetails
            With grdGage
                .Row = intRowSl
                .Col = 1
                If Val(.CellTag) > 0 Then
                    intGageSl = intGageSl + 1
                    dr = dtGage.NewRow()
                    ' Only one of CompanyId, BuyerId and GenId receives the record id, chosen by
                    ' the form mode; the other two are set to 0.
                    If Me.Tag = "C" Then
                        dr("CompanyId") = Val(txtName.Tag)
                        dr("BuyerId") = 0
                        dr("GenId") = 0
                    ElseIf Me.Tag = "B" Then
                        dr("CompanyId") = 0
                        dr("BuyerId") = Val(txtName.Tag)
                        dr("GenId") = 0
                    ElseIf Me.Tag = "G" Then
                        dr("CompanyId") = 0
                        dr("BuyerId") = 0
                        dr("GenId") = Val(txtName.Tag)
                    End If
                    dr("BankId") = Val(.CellTag)
                    dr("Slno") = intGageSl
                    dtGage.Rows.Add(dr)
                End If
            End With
            grdGage = Nothing
        Next
        dsGage.Tables.Add(dtGage)

        ' Category assignments use the same CellTag test on GrdCategory, but rows are added only
        ' in mode "G", so in other modes this table is sent empty.
        dtGage = New DataTable("tblCategoryAssignDtl")
        With dtGage
            .Columns.Add("GenId", Type.GetType("System.Int64"))
            .Columns.Add("CatId", Type.GetType("System.Int64"))
            .Columns.Add("AccType", Type.GetType("System.String"))
        End With

        Dim intRowS As Integer
        Dim grdCat As AxFPUSpreadADO.AxfpSpread

        For intRowS = 1 To GrdCategory.MaxRows
            grdCat = GrdCategory
            With grdCat
                .Row = intRowS
                .Col = 1
                If Val(.CellTag) > 0 Then
                    intGageSl = intGageSl + 1
                    dr = dtGage.NewRow()
                    If Me.Tag = "G" Then 'General
                        dr("AccType") = Trim(txtType.Tag)
                        dr("GenId") = Val(txtName.Tag)
                        dr("CatId") = Val(.CellTag)
                        dtGage.Rows.Add(dr)
                    End If
                End If
            End With
            grdCat = Nothing
        Next
        dsGage.Tables.Add(dtGage)

        ' All three tables go into one document, so the service gets the header and both detail
        ' lists in a single request.
        xdXML = GetXMLDoc(dsGage)

        objWovenLoom = New WovenServ.WovenService
        ' If the call throws, the message is shown and the method stops, leaving the form as
        ' filled so the user can try again; the cursor is restored on both paths.
        Try

            strGenMstId = objWovenLoom.rGenMstSave(xdXML)
            objWovenLoom = Nothing
            Me.Cursor = Cursors.Default

        Catch Ex As Exception
            Me.Cursor = Cursors.Default
            objWovenLoom = Nothing
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try


        ' An empty reply means success. Any other text is the service's error message, which is
        ' shown while the form keeps its contents.
        If Trim(strGenMstId) = "" Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(strGenMstId, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Sends the bank grid, including account number and codes, through the RSaveBankAssign
    ''' service. Rows are picked with the same positive-CellTag rule used in rGenMstSave.
    ''' </summary>
    Private Function RSaveBankAssign() As DataTable
        Dim dsMain As DataSet
        Dim intCompId As Int64
        Dim intSlno As Integer
        Dim objbank As WovenServ.WovenService

        Dim Ret As String
        Dim Sqlstr As String
        Dim dr As DataRow
        Dim dsBank As New DataSet("General")
        Dim dtBankAssign As DataTable

        Dim objWoolen As WovenServ.WovenService
        Dim xdXML As New Xml.XmlDocument
        Me.Cursor = Cursors.WaitCursor
        dtBankAssign = New DataTable("tblBankAssignDtl")

        With dtBankAssign
            .Columns.Add("CompanyId", Type.GetType("System.Int64"))
            .Columns.Add("BuyerId", Type.GetType("System.Int64"))
            .Columns.Add("GenId", Type.GetType("System.Int64"))
            .Columns.Add("BankId", Type.GetType("System.Int64"))
            .Columns.Add("BAccNo", Type.GetType("System.String"))
            .Columns.Add("BSwiftCode", Type.GetType("System.String"))
            .Columns.Add("BUSDIBANCode", Type.GetType("System.String"))
            .Columns.Add("BEUROIBANCode", Type.GetType("System.String"))
            .Columns.Add("BGBPIBANCode", Type.GetType("System.String"))
            .Columns.Add("SortCode", Type.GetType("System.String"))
            .Columns.Add("Slno", Type.GetType("System.Int64"))
        End With
        Ret = ""
        Sqlstr = ""
        dsMain = New DataSet
        ' Fetches the highest CompanyId in tblCompanyMst. It is used only in mode "C" with OpType
        ' "New", so it names the new company only when this runs after that company's row exists.
        ' If the query returns no table or no row, the function leaves before sending anything.
        Sqlstr = "select Distinct Max (CompanyId) as  CompanyId from tblCompanyMst  "
        objbank = New WovenServ.WovenService
        ' The query result is turned into XML text with OuterXml and parsed back into a DataSet by
        ' GetDataSet.
        Sqlstr = objbank.ExecuteQuery(Sqlstr).OuterXml
        dsMain = GetDataSet(Sqlstr, "")
        If dsMain.Tables.Count = 0 Then
            Exit Function
        End If
        If dsMain.Tables(0).Rows.Count = 0 Then
            Exit Function
        End If
        intCompId = dsMain.Tables(0).Rows(0).Item("CompanyId")

        Dim intGridRow, intRecordCount As Integer
        Dim grdBank As AxFPSpreadADO.AxfpSpread

        intRecordCount = 0
        ' Example: with banks ticked on grid rows 2 and 4, intRecordCount gives them Slno 1 and 2.
        For intGridRow = 1 To GridBankDetails.MaxRows
            grdBank = GridBankDetails
            With grdBank
                .Row = intGridRow
                .Col = 1
                If Val(.CellTag) > 0 Then
                    intRecordCount = intRecordCount + 1


                    dr = dtBankAssign.NewRow()
                    If Me.Tag = "C" Then
                        If OpType = "New" Then
                            dr("CompanyId") = Val(intCompId)
                        Else
                            dr("CompanyId") = Val(txtName.Tag)
                        End If

                        dr("BuyerId") = 0
                        dr("GenId") = 0
                    ElseIf Me.Tag = "B" Then
                        dr("CompanyId") = 0
                        dr("BuyerId") = Val(txtName.Tag)
                        dr("GenId") = 0
                    ElseIf Me.Tag = "G" Then
                        dr("CompanyId") = 0
                        dr("BuyerId") = 0
                        dr("GenId") = Val(txtName.Tag)
                    End If
                    dr("BankId") = Val(.CellTag)
                    ' Each value is read by moving Col within the same row, so the columns must
                    ' stay in this order: 2 account number, 3 SWIFT, 4 USD IBAN, 5 EURO IBAN, 6
                    ' GBP IBAN, 7 sort code.
                    .Col = 2
                    dr("BAccNo") = Trim(.Text)
                    .Col = 3
                    dr("BSwiftCode") = Trim(.Text)
                    .Col = 4
                    dr("BUSDIBANCode") = Trim(.Text)
                    .Col = 5
                    dr("BEUROIBANCode") = Trim(.Text)
                    .Col = 6
                    dr("BGBPIBANCode") = Trim(.Text)
                    .Col = 7
                    dr("SortCode") = Trim(.Text)

                    dr("Slno") = intRecordCount
                    dtBankAssign.Rows.Add(dr)
                End If
            End With
            grdBank = Nothing
        Next

        dsBank.Tables.Add(dtBankAssign)
        objWoolen = New WovenServ.WovenService
        xdXML = GetXMLDoc(dsBank)



        ' Only exceptions are reported to the user; the service reply is kept in Ret.
        Try

            Ret = objWoolen.RSaveBankAssign(xdXML)
            objWoolen = Nothing
            Me.Cursor = Cursors.Default
        Catch Ex As Exception
            Me.Cursor = Cursors.Default
            objWoolen = Nothing
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Sends the registration, VAT and tax numbers from GrdRegAndVatDetails through RSaveRegAndVAT.
    ''' It uses the same max-CompanyId lookup as RSaveBankAssign to find the id of a new company.
    ''' </summary>
    Private Function RSaveRegAndVATDetails() As DataTable
        Dim dsMain As DataSet
        Dim intCompId As Int64
        Dim intSlno As Integer
        Dim objbank As WovenServ.WovenService

        Dim Ret As String
        Dim Sqlstr As String
        Dim dr As DataRow
        Dim dsRegAndVAT As New DataSet("General")
        Dim dtRegAndVAT As DataTable

        Dim objWoolen As WovenServ.WovenService
        Dim xdXML As New Xml.XmlDocument
        Me.Cursor = Cursors.WaitCursor
        dtRegAndVAT = New DataTable("tblRegAndVATDtl")

        With dtRegAndVAT
            .Columns.Add("CompanyId", Type.GetType("System.Int64"))
            .Columns.Add("RegistrationNo", Type.GetType("System.String"))
            .Columns.Add("VATNo", Type.GetType("System.String"))
            .Columns.Add("TaxNo", Type.GetType("System.String"))
            .Columns.Add("Slno", Type.GetType("System.Int64"))
        End With
        Ret = ""
        Sqlstr = ""
        dsMain = New DataSet
        Sqlstr = "select Distinct Max (CompanyId) as  CompanyId from tblCompanyMst  "
        objbank = New WovenServ.WovenService
        Sqlstr = objbank.ExecuteQuery(Sqlstr).OuterXml
        dsMain = GetDataSet(Sqlstr, "")
        If dsMain.Tables.Count = 0 Then
            Exit Function
        End If
        If dsMain.Tables(0).Rows.Count = 0 Then
            Exit Function
        End If
        intCompId = dsMain.Tables(0).Rows(0).Item("CompanyId")

        Dim intGridRow, intRecordCount As Integer
        Dim grdRegAndVAT As AxFPSpreadADO.AxfpSpread

        intRecordCount = 0
        ' There is no CellTag test here, so every grid row up to MaxRows produces a row. For
        ' example, MaxRows 3 yields Slno 1, 2 and 3 even if row 2 is blank.
        For intGridRow = 1 To GrdRegAndVatDetails.MaxRows
            grdRegAndVAT = GrdRegAndVatDetails
            With grdRegAndVAT
                .Row = intGridRow
                .Col = 1
                intRecordCount = intRecordCount + 1
                dr = dtRegAndVAT.NewRow()

                ' CompanyId is filled only in mode "C"; in other modes the column stays unset.
                If Me.Tag = "C" Then
                    If OpType = "New" Then
                        dr("CompanyId") = Val(intCompId)
                    Else
                        dr("CompanyId") = Val(txtName.Tag)
                    End If
                End If

                ' Col is still 1 here, so RegistrationNo comes from column 1, VATNo from column 2
                ' and TaxNo from column 3.
                dr("RegistrationNo") = Trim(.Text)
                .Col = 2
                dr("VATNo") = Trim(.Text)
                .Col = 3
                dr("TaxNo") = Trim(.Text)
                .Col = 4
                dr("Slno") = intRecordCount
                dtRegAndVAT.Rows.Add(dr)

            End With
            grdRegAndVAT = Nothing
        Next

        dsRegAndVAT.Tables.Add(dtRegAndVAT)
        objWoolen = New WovenServ.WovenService
        xdXML = GetXMLDoc(dsRegAndVAT)



        Try

            Ret = objWoolen.RSaveRegAndVAT(xdXML)
            objWoolen = Nothing
            Me.Cursor = Cursors.Default
        Catch Ex As Exception
            Me.Cursor = Cursors.Default
            objWoolen = Nothing
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function


    ''' <summary>
    ''' Nothing is written unless Valid_To_Save passes. HistorySave runs before the mode-specific
    ''' save, so it runs even when that save later reports an error.
    ''' </summary>
    Private Sub Save()
        If Valid_To_Save() = False Then Exit Sub
        HistorySave()
        ' A Tag other than "C", "B" or "G" matches no case, so only the history step runs.
        Select Case Me.Tag
            Case "C"
                rCompanySave()
            Case "B"
                rBuyerSave()
            Case "G"
                rGenMstSave()
        End Select


    End Sub


    ''' <summary>
    ''' Asks for confirmation, then calls the delete service for the current mode with txtName.Tag
    ''' as the id.
    ''' </summary>
    Private Sub Delete()
        If MsgBox("Do U Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        Dim objTax As New WovenServ.WovenService
        Dim strTaxTypMstId As String
        Me.Cursor = Cursors.WaitCursor

        Try
            Select Case Me.Tag
                Case "C"
                    strTaxTypMstId = objTax.rCompanyMstDelete(Val(txtName.Tag))

                Case "B"
                    strTaxTypMstId = objTax.rBuyerMstDelete(Val(txtName.Tag))
                Case "G"
                    strTaxTypMstId = objTax.rGeneralMstDelete(Val(txtName.Tag))

            End Select
        Catch ex As Exception
            objTax = Nothing
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        objTax = Nothing
        Me.Cursor = Cursors.Default

        ' Here HistorySave runs after the delete has succeeded, unlike in Save. Init then clears
        ' the form.
        If Trim(strTaxTypMstId) = "" Then
            MsgBox("Records Deleted", MsgBoxStyle.Information, Me.Text)
            HistorySave()
        Else
            ' A non-empty reply is the service's message; the form keeps the record so nothing is
            ' reset.
            MsgBox(strTaxTypMstId, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        Init()
    End Sub

    ''' <summary>
    ''' Clearing the text also clears the Tag, so a code from an earlier pick is not saved with an
    ''' empty type box.
    ''' </summary>
    Private Sub txtType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtType.KeyUp
        If Len(Trim(txtType.Text)) = 0 Then txtType.Tag = ""
    End Sub

    ''' <summary>
    ''' Opens the lookup for the current mode and copies the pick into txtType. The name goes into
    ''' Text and the code or id goes into Tag. It then sets which bank-related controls are visible
    ''' and reloads the list views.
    ''' </summary>
    Private Sub AccountTypeHelp()
        Try
            If Me.Tag = "G" Then
                Dim objGblSearch As New clsGblSearch
                Dim MstrHelp As New clsGblSearch.AccType
                ' In mode "G" the search lists account types; MasterType becomes the code that
                ' rGenMstSave later reads from txtType.Tag.
                MstrHelp = objGblSearch.AccountMaster(Trim(txtType.Text))
                If MstrHelp.Ret = True Then
                    txtType.Text = Trim(MstrHelp.MasterName)
                    txtType.Tag = Trim(MstrHelp.MasterType)
                    txtName.Focus()
                    ' Type "B" swaps the combo to the LoadCboTypeBank entries and hides
                    ' lblBankSelection; every other type shows that label.
                    If Trim(txtType.Tag) = "B" Then
                        LoadCboTypeBank()
                        lblBankSelection.Visible = False
                    Else
                        lblBankSelection.Visible = True
                    End If

                    ' LoadCboTypeBank has just selected "Company", so picking type "B" shows the
                    ' bank and company fields; any other type hides them.
                    If Trim(txtType.Tag) = "B" And cbotype.SelectedItem = "Company" Then
                        txtEUROIBANCode.Visible = True
                        txtGBPIBANCode.Visible = True
                        txtSWIFTCode.Visible = True
                        txtUSDIBANCode.Visible = True
                        txtAccNo.Visible = True
                        txtCompany.Visible = True
                        Label22.Visible = True
                        Label23.Visible = True
                        Label24.Visible = True
                        Label25.Visible = True
                        Label26.Visible = True
                        lblCompany.Visible = True
                    Else
                        txtEUROIBANCode.Visible = False
                        txtGBPIBANCode.Visible = False
                        txtSWIFTCode.Visible = False
                        txtUSDIBANCode.Visible = False
                        txtAccNo.Visible = False
                        txtCompany.Visible = False
                        Label22.Visible = False
                        Label23.Visible = False
                        Label24.Visible = False
                        Label25.Visible = False
                        Label26.Visible = False
                        lblCompany.Visible = False

                    End If
                    ' Resets the combo to its first entry after each successful pick.
                    cbotype.SelectedIndex = 0
                End If
                MstrHelp = Nothing
            ElseIf Me.Tag = "B" Then
                Dim oGblSearch As New clsGblSearch
                Dim mHelp As New clsGblSearch.GenMasterType
                ' In mode "B" the search runs over general masters filtered to AccType 'A'; the
                ' numeric AccId is stored in the Tag.
                mHelp = oGblSearch.GeneralMaster(" And AccType = 'A'", "Agent Help", Trim(txtType.Text))
                oGblSearch = Nothing
                If mHelp.Ret = True Then
                    txtType.Text = Trim(mHelp.AccName)
                    txtType.Tag = Val(mHelp.AccId)
                    lblBankSelection.Visible = True
                    txtName.Focus()
                End If
            End If

            ' The list views are reloaded in "Edit" mode after every lookup, including one the
            ' user cancelled. Errors from any step are caught and dropped without a message.
            LoadBanksinListView("Edit")
            LoadCountryinListView("Edit")
            LoadCategoryinListView("Edit")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Entry order matters: index 0, "Company", is the value AccountTypeHelp tests before showing
    ''' the bank fields.
    ''' </summary>
    Private Sub LoadCboTypeBank()
        cbotype.Items.Clear()
        cbotype.Items.Add("Company")
        cbotype.Items.Add("Buyer")
        cbotype.Items.Add("Factory")
        cbotype.Items.Add("Supplier")
        cbotype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Index 0 is "Local" and index 1 is "Import", the order that rGenMstSave's IIf relies on.
    ''' </summary>
    Private Sub LoadCboTypeDefault()
        cbotype.Items.Clear()
        cbotype.Items.Add("Local")
        cbotype.Items.Add("Import")
        cbotype.SelectedIndex = 0
    End Sub

End Class
