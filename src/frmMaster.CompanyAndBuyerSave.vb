' Validates and saves the master record open on the form, with Me.Tag ("C", "B" or "G") choosing
' which checks and id columns apply. Valid_To_Save checks required fields. rCompanySave and
' rBuyerSave each copy the form's fields into a DataSet of named tables, pass it through GetXMLDoc
' to the matching WovenService method, and treat an empty reply as success, then call Init.
' Several text boxes carry numeric ids in their Tag rather than their Text, so every id is read
' with Val(...Tag). Neither save method calls Valid_To_Save itself.
Imports Target.WovenServ
Imports System.Data.SqlClient
Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both saves read these controls. cmbWeekDays, TextBox1, TextBoxPwd, TextBoxOutSMTP,
    ''' TextBoxSMTPPort and ChkSSL feed only the company row's week-day and outgoing-mail columns.
    ''' </summary>
    Friend WithEvents cmbWeekDays As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' rBuyerSave reads the bank ids from the CellTag of column 1; rows whose tag is 0 or blank are
    ''' ignored.
    ''' </summary>
    Friend WithEvents GridBankDetails As AxFPSpreadADO.AxfpSpread
    ''' <summary>
    ''' In buyer mode ("B") column 1's CellTag holds a country id. Valid_To_Save requires at least
    ''' one row, and rBuyerSave sends only rows whose tag is above zero.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ChkSSL As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxOutSMTP As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPwd As System.Windows.Forms.TextBox

    ''' <summary>
    ''' rCompanySave and rBuyerSave copy this into their OpType column as it stands at save time,
    ''' after trimming.
    ''' </summary>
    Dim OpType As String
#Region "Other Functions"
    ''' <summary>
    ''' Returns True only when every check passes. Each failing path leaves by Exit Function or
    ''' Return False without setting True, so the Boolean result stays False. Only the first empty
    ''' field in the chain is reported on each call.
    ''' </summary>
    Private Function Valid_To_Save() As Boolean
        ' In company mode this check is the same as the general name check below, so an empty name
        ' is stopped here with a company-specific message.
        If Me.Tag = "C" Then
            If Trim(txtName.Text) = "" Then
                MsgBox("Please Enter the CompanyName", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
                ShowError(txtName, "Please Enter the CompanyName")
                If (txtName.Enabled = True) Then txtName.Focus()
                Exit Function
            End If
        End If
        ' The ElseIf chain stops at the first blank field, trimmed of spaces. For example, a blank
        ' short code and a blank city report only the short code.
        If Trim(txtName.Text) = "" Then
            MsgBox("Please Enter the Name", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
            ShowError(txtName, "Please Enter the Name")
            If (txtName.Enabled = True) Then txtName.Focus()
        ElseIf Trim(txtShortCode.Text) = "" Then
            MsgBox("Please Enter the Short Code", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
            ShowError(txtShortCode, "Please Enter the Short Code")
            If (txtShortCode.Enabled = True) Then txtShortCode.Focus()
        ElseIf Trim(txtAddr1.Text) = "" Then
            MsgBox("Please Enter the Addres1", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
            ShowError(txtAddr1, "Please Enter the Addres1")
            If (txtAddr1.Enabled = True) Then txtAddr1.Focus()
        ElseIf Trim(txtAddr2.Text) = "" Then
            MsgBox("Please Enter the Addres2", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
            ShowError(txtAddr2, "Please Enter the Addres2")
            If (txtAddr2.Enabled = True) Then txtAddr2.Focus()
        ElseIf Trim(txtAddr3.Text) = "" Then
            MsgBox("Please Enter the Address3", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
            ShowError(txtAddr3, "Please Enter the Address3")
            If (txtAddr3.Enabled = True) Then txtAddr3.Focus()
        ElseIf Trim(txtCity.Text) = "" Then
            MsgBox("Please Enter the City", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
            ShowError(txtCity, "Please Enter the City")
            If (txtCity.Enabled = True) Then txtCity.Focus()
        ElseIf Trim(txtCountry.Text) = "" Then
            MsgBox("Please Enter the Country", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
            ShowError(txtCountry, "Please Enter the Country")
            If (txtCountry.Enabled = True) Then txtCountry.Focus()
        Else
            ' Buyer-only checks run only after all the address fields pass.
            If Me.Tag = "B" Then
                GridDetails.Col = 1
                ' Only the row count is tested here, not whether any row carries a country tag.
                If GridDetails.MaxRows = 0 Then
                    MsgBox("Please Select Alteast One Country !", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
                    Valid_To_Save = False
                    Exit Function
                End If
                ' In buyer mode txtType.Tag holds the agent id that rBuyerSave sends as AgentId.
                ' Answering No returns False, while Yes continues with no agent.
                If Val(txtType.Tag) = 0 Then
                    If MsgBox("Do You Want To Save without Agent?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Function
                End If
                ' A buyer that is not its own group must name a group id in TxtBuyerGrp.Tag. If
                ' the box is checked, rBuyerSave uses the buyer's own id instead.
                If ChkBuyerGrp.Checked = False Then
                    If Val(TxtBuyerGrp.Tag) = 0 Then
                        MsgBox("Pls Select Buyer Group!", MsgBoxStyle.Critical, Me.Text)
                        Return False
                    End If
                End If
            End If
            ' For "G" the Tag is trimmed and compared as text, not run through Val, so any
            ' non-blank Tag passes.
            If Me.Tag = "G" Then
                If Trim(txtType.Tag) = "" Then
                    MsgBox("Please Select the Type of Master", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
                    ShowError(txtType, "Please Select the Type of Master")
                    If (txtType.Enabled = True) Then txtType.Focus()
                    Exit Function
                End If
            End If
            Valid_To_Save = True
        End If
    End Function
    ''' <summary>
    ''' Builds a one-row tblCompanyMst inside DataSet "Company" and sends it to the service. Bank
    ''' assignment and registration/VAT details are saved only after the company call succeeds.
    ''' </summary>
    Private Sub rCompanySave()
        Dim tbl As DataTable
        Dim row As DataRow
        Dim ds As New DataSet("Company")
        Dim gblRetMsg As String
        ' The wait cursor is reset on every exit path: the exception handler, the failure branch,
        ' and the success branch.
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim gblRefresh As String
        Dim df As WovenServ.WovenService

        tbl = New DataTable("tblCompanyMst")


        ' Column names and types make up the record layout sent to the service. Renaming or
        ' retyping a column changes what rCompanySave on the service receives.
        With tbl
            .Columns.Add("CompanyId", Type.GetType("System.Int64"))
            .Columns.Add("Company", Type.GetType("System.String"))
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
            .Columns.Add("AreaCode", Type.GetType("System.String"))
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
            .Columns.Add("ESICode", Type.GetType("System.String"))
            .Columns.Add("PFCode", Type.GetType("System.String"))
            .Columns.Add("PanNo", Type.GetType("System.String"))
            .Columns.Add("Optype", Type.GetType("System.String"))
            .Columns.Add("STINNo", Type.GetType("System.String"))
            .Columns.Add("WeekDays", Type.GetType("System.Int64"))
            .Columns.Add("ToMailId", Type.GetType("System.String"))
            .Columns.Add("EmailPassword", Type.GetType("System.String"))
            .Columns.Add("SMTPServer", Type.GetType("System.String"))
            .Columns.Add("SSLRequired", Type.GetType("System.String"))
            .Columns.Add("SMTPPort", Type.GetType("System.Int64"))
            .Columns.Add("VATNo", Type.GetType("System.String"))
            .Columns.Add("BankId", Type.GetType("System.Int64"))
        End With

        row = tbl.NewRow()
        ' The id comes from the Tag, so Val turns a non-numeric or empty tag into 0.
        row("CompanyId") = Val(txtName.Tag)
        row("Company") = Trim(txtName.Text)
        row("ShCode") = Trim(txtShortCode.Text)
        row("Addr1") = Trim(txtAddr1.Text)
        row("Addr2") = Trim(txtAddr2.Text)
        row("Addr3") = Trim(txtAddr3.Text)
        row("Area") = Trim(txtArea.Text)
        row("City") = Trim(txtCity.Text)
        row("State") = Trim(txtState.Text)
        row("Country") = Trim(txtCountry.Text)
        row("PinCode") = Trim(txtPin.Text)
        row("Tel") = Trim(txtTel.Text)
        row("Cell") = Trim(txtCellNo.Text)
        row("Fax") = Trim(txtFaxNo.Text)
        row("Person") = Trim(txtContact.Text)
        row("MailId") = Trim(txtMailId.Text)
        row("WebSite") = Trim(txtWebSite.Text)
        ' These tax and code columns are always sent empty from this screen, whatever the form
        ' holds.
        row("STaxNo") = ""
        row("CTaxNo") = ""
        row("SBINo") = ""
        row("RegNo") = Trim(txtRegNo.Text)
        row("AreaCode") = ""
        row("IACNo") = ""
        row("ESICode") = ""
        row("PFCode") = ""
        row("PanNo") = ""
        row("OpType") = Trim(OpType)
        row("STINNo") = ""
        ' SelectedIndex is zero-based and is -1 when nothing is selected, so the stored value is a
        ' position, not a day name.
        row("WeekDays") = cmbWeekDays.SelectedIndex
        'Send Company Configuration
        row("ToMailId") = Trim(TextBox1.Text)
        row("EmailPassword") = Trim(TextBoxPwd.Text)
        row("SMTPServer") = Trim(TextBoxOutSMTP.Text)
        ' Val reads leading digits only. "587" gives 587, "587x" gives 587, and "abc" gives 0.
        row("SMTPPort") = Val(TextBoxSMTPPort.Text)
        ' SSLRequired is stored as the text "Y" or "N", not as a Boolean.
        If ChkSSL.Checked = True Then
            row("SSLRequired") = "Y"
        Else
            row("SSLRequired") = "N"
        End If
        row("VATNo") = Trim(txtVATNo.Text)
        row("BankId") = Val(txtCompanyBank.Tag)


        ' The row must be added to the table, and the table to the DataSet, before GetXMLDoc is
        ' called, or the data would not be part of what is sent.
        tbl.Rows.Add(row)               'Add the single row of data
        ds.Tables.Add(tbl)              'Add the table to the Dataset

        'Create instance of web service
        df = New WovenServ.WovenService

        Try

            ' A trimmed empty reply means success; any other text is shown to the user as an
            ' error.
            gblRetMsg = df.rCompanySave(GetXMLDoc(ds))
        Catch ex As Exception
            ' On an exception the follow-up saves, the success message and Init are all skipped.
            Me.Cursor = Windows.Forms.Cursors.Default
            df.Dispose()
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        ' These run only when the company call returns without an exception and gblRetMsg is
        ' empty, before the message is shown.
        If Trim(gblRetMsg) = "" Then
            Call RSaveBankAssign()
            Call RSaveRegAndVATDetails()
        End If
        ' The cursor is reset after the follow-up saves finish, because they run while it is still
        ' the wait cursor.
        Me.Cursor = Windows.Forms.Cursors.Default


        If Trim(gblRetMsg) = "" Then
            Me.Cursor = Windows.Forms.Cursors.Default
            MsgBox("Record Saved", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, Me.Text)
            ' Init runs only after a successful save.
            Call Init()

        Else
            MsgBox(gblRetMsg, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
            ' The failure branch disposes the service and exits early, so the Dispose call at the
            ' end of the method runs only on success.
            df.Dispose()
            Exit Sub
        End If

        df.Dispose()

    End Sub

    ''' <summary>
    ''' Builds DataSet "Buyer" with tblBuyerMst (one row), tblBankAssignDtl and, in buyer mode,
    ''' tblcountryDtl, and sends them in one service call.
    ''' </summary>
    Private Sub rBuyerSave()
        Dim RetMsg As String
        Dim tbl As DataTable
        Dim row As DataRow
        Dim df As WovenServ.WovenService
        Dim ds As New DataSet("Buyer")
        Dim xmlDoc As New Xml.XmlDocument
        Dim I, cnt As Integer
        Dim J, cntCountry As Integer
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        tbl = New DataTable("tblBuyerMst")

        With tbl
            .Columns.Add("BuyerId", Type.GetType("System.Int64"))
            .Columns.Add("Buyer", Type.GetType("System.String"))
            .Columns.Add("ShCode", Type.GetType("System.String"))
            .Columns.Add("Addr1", Type.GetType("System.String"))
            .Columns.Add("Addr2", Type.GetType("System.String"))
            .Columns.Add("Addr3", Type.GetType("System.String"))
            .Columns.Add("Area", Type.GetType("System.String"))
            .Columns.Add("City", Type.GetType("System.String"))
            .Columns.Add("State", Type.GetType("System.String"))
            .Columns.Add("Country", Type.GetType("System.String"))
            .Columns.Add("Pincode", Type.GetType("System.String"))

            .Columns.Add("Tel", Type.GetType("System.String"))
            .Columns.Add("Cell", Type.GetType("System.String"))
            .Columns.Add("Fax", Type.GetType("System.String"))
            .Columns.Add("Person", Type.GetType("System.String"))

            .Columns.Add("MailId", Type.GetType("System.String"))
            .Columns.Add("WebSite", Type.GetType("System.String"))

            .Columns.Add("STaxNo", Type.GetType("System.String"))
            .Columns.Add("CTaxNo", Type.GetType("System.String"))

            .Columns.Add("IACNo", Type.GetType("System.String"))
            .Columns.Add("AreaCode", Type.GetType("System.String"))
            .Columns.Add("SBINo", Type.GetType("System.String"))

            .Columns.Add("RegNo", Type.GetType("System.String"))
            .Columns.Add("AgentId", Type.GetType("System.Int64"))
            .Columns.Add("ImporterId", Type.GetType("System.Int64"))
            .Columns.Add("Optype", Type.GetType("System.String"))
            .Columns.Add("GBuyerId", Type.GetType("System.Int64"))
            .Columns.Add("LeadDays", Type.GetType("System.Int64"))
            .Columns.Add("SameAs", Type.GetType("System.String"))
        End With

        row = tbl.NewRow()
        row("BuyerId") = Val(txtName.Tag)
        row("Buyer") = Trim(txtName.Text)
        row("ShCode") = Trim(txtShortCode.Text)
        row("Addr1") = Trim(txtAddr1.Text)
        row("Addr2") = Trim(txtAddr2.Text)
        row("Addr3") = Trim(txtAddr3.Text)
        row("Area") = Trim(txtArea.Text)
        row("City") = Trim(txtCity.Text)
        row("State") = Trim(txtState.Text)
        row("Country") = Trim(txtCountry.Text)
        row("Pincode") = Trim(txtPin.Text)

        row("Tel") = Trim(txtTel.Text)
        row("Cell") = Trim(txtCellNo.Text)
        row("Fax") = Trim(txtFaxNo.Text)
        row("Person") = Trim(txtContact.Text)

        row("MailId") = Trim(txtMailId.Text)
        row("WebSite") = Trim(txtWebSite.Text)

        ' CTaxNo is filled from txtVATNo here, while the company save puts the same box into
        ' VATNo.
        row("STaxNo") = Trim(txtSalesTaxNo.Text)
        row("CTaxNo") = Trim(txtVATNo.Text)

        row("SBINo") = Trim(txtSBINo.Text)
        row("RegNo") = Trim(txtRegNo.Text)
        row("AreaCode") = Trim(txtAreaCode.Text)
        row("IACNo") = Trim(txtIACNo.Text)
        row("AgentId") = Val(txtType.Tag)
        ' ImporterId is taken from txtPanno's Tag, not its text.
        row("ImporterId") = Val(txtPanno.Tag)
        If ChkBuyerGrp.Checked = True Then 'Buyer Under Own Group so grp Id is Buyer id
            row("SameAs") = "Y"
        Else
            row("SameAs") = "N"
        End If
        row("LeadDays") = Val(TxtLeadDays.Text)
        ' Matches the SameAs flag above. For example, with the box checked and txtName.Tag "15",
        ' the row gets SameAs "Y" and GBuyerId 15; unchecked with TxtBuyerGrp.Tag "7", it gets "N"
        ' and 7.
        If ChkBuyerGrp.Checked = False Then
            row("GBuyerId") = Val(TxtBuyerGrp.Tag)
        Else
            row("GBuyerId") = Val(txtName.Tag)
        End If
        row("OpType") = Trim(OpType)
        tbl.Rows.Add(row)
        ds.Tables.Add(tbl)

        ' The bank table is always added, even with no rows, so the service always receives this
        ' table.
        tbl = New DataTable("tblBankAssignDtl")
        With tbl
            .Columns.Add("CompanyId", Type.GetType("System.Int64"))
            .Columns.Add("BuyerId", Type.GetType("System.Int64"))
            .Columns.Add("GenId", Type.GetType("System.Int64"))
            .Columns.Add("BankId", Type.GetType("System.Int64"))
            .Columns.Add("Slno", Type.GetType("System.Int64"))
        End With
        cnt = 0
        ' Slno counts only the rows that are sent. For example, column-1 tags 4, 0, 9 give two
        ' rows: BankId 4 with Slno 1, and BankId 9 with Slno 2.
        For I = 1 To GridBankDetails.MaxRows
            With GridBankDetails
                .Row = I
                .Col = 1
                If Val(.CellTag()) > 0 Then
                    cnt += 1
                    row = tbl.NewRow
                    ' Only the id column for the current mode gets txtName.Tag; the others are set
                    ' to 0. Any other Tag value leaves all three unset.
                    Select Case Me.Tag
                        Case "C"
                            row("CompanyId") = Val(txtName.Tag)
                            row("BuyerId") = 0
                            row("GenId") = 0
                        Case "B"
                            row("CompanyId") = 0
                            row("BuyerId") = Val(txtName.Tag)
                            row("GenId") = 0
                        Case "G"
                            row("CompanyId") = 0
                            row("BuyerId") = 0
                            row("GenId") = Val(txtName.Tag)
                    End Select

                    row("BankId") = Val(.CellTag)
                    row("Slno") = cnt
                    tbl.Rows.Add(row)
                End If
            End With
        Next
        ds.Tables.Add(tbl)

        ' Country rows are built only for buyers. They carry the global company id, so the same
        ' buyer can have different country lists per company.
        If Me.Tag = "B" Then
            tbl = New DataTable("tblcountryDtl")
            With tbl
                .Columns.Add("BuyerId", Type.GetType("System.Int64"))
                .Columns.Add("CountryId", Type.GetType("System.Int64"))
                .Columns.Add("CompanyId", Type.GetType("System.Int64"))
                .Columns.Add("Slno", Type.GetType("System.Int64"))
            End With
            cntCountry = 0
            ' Slno numbering works as in the bank loop: it rises only for rows whose column-1 tag
            ' is above zero.
            For J = 1 To GridDetails.MaxRows
                With GridDetails
                    .Row = J

                    .Col = 1
                    If Val(.CellTag()) > 0 Then
                        cntCountry = cntCountry + 1
                        row = tbl.NewRow
                        row("CompanyId") = Val(gblCompId)
                        row("BuyerId") = Val(txtName.Tag)
                        row("CountryId") = Val(.CellTag)
                        row("Slno") = cntCountry
                        tbl.Rows.Add(row)
                    End If
                End With
            Next
            ds.Tables.Add(tbl)
        End If

        'Create instance of web service
        df = New WovenServ.WovenService

        Try
            ' As with the company save, a trimmed empty reply counts as success.
            RetMsg = df.rBuyerSave(GetXMLDoc(ds))
        Catch ex As Exception
            ' The cursor is reset and the service released before the message is shown; the method
            ' then exits, skipping Init.
            Me.Cursor = Windows.Forms.Cursors.Default
            df.Dispose()
            df = Nothing
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        Me.Cursor = Windows.Forms.Cursors.Default
        If Trim(RetMsg) = "" Then
            MsgBox("Record Saved", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, Me.Text)
            Call Init()

        Else
            ' A non-empty reply is shown with the Information icon, unlike the company save, which
            ' uses Critical, and the form is not reset by Init.
            MsgBox(RetMsg, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, Me.Text)
        End If
        ' The success and non-empty-reply paths both reach this Dispose; the exception path
        ' disposes earlier.
        df.Dispose()



    End Sub

#End Region

End Class
