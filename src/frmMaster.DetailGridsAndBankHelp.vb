' Fills three spread grids on the master form (bank details, registration and VAT numbers,
' categories) from queries run through the WovenService web service, and manages the country and
' category pick-lists shown on pop-up panels. The form's Tag ("C", "B" or "G") chooses which query
' and filter each loader builds, and txtName.Tag supplies the id of the record being shown. Each
' loader turns the returned XML into a DataSet with GetDataSet, sets the grid's MaxRows, then
' moves the Row and Col cursor to write Text, keeping ids in CellTag. Enter or F2 in the bank
' boxes and the bank grid opens a search help that writes the chosen name into Text and its id
' into Tag or CellTag.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Web

Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True whenever the country panel is closed, by either of its two buttons, whether or
    ''' not any country was added.
    ''' </summary>
    Dim CountrySelected As Boolean
    ''' <summary>
    ''' Set to True whenever the category panel is closed by either button, like CountrySelected.
    ''' </summary>
    Dim CatSelected As Boolean

    Friend WithEvents pnlcountry As System.Windows.Forms.Panel
    Friend WithEvents pnlCat As System.Windows.Forms.Panel
    ''' <summary>
    ''' Holds registration, VAT and tax numbers; LoadRegandVATDetailGrid fills it, and
    ''' Add_Delete_Row edits it when the selected tab is not "Bank".
    ''' </summary>
    Friend WithEvents GrdRegAndVatDetails As AxFPSpreadADO.AxfpSpread

    ''' <summary>
    ''' Lists bank accounts and their account number, SWIFT, IBAN and sort codes for the current
    ''' record, one grid row per bank, with the filter chosen by the form's Tag.
    ''' </summary>
    Private Sub LoadBanksinGrid(ByVal Accid As Long)
        Dim objWF As New WovenServ.WovenService, ds As New DataSet
        Dim xmlStr As String, ListQrystring As String
        Dim WhereClause As String = ""
        Dim SortKey As String = ""

        ' Example: Tag "B" with Accid 12 gives " AND Type='Buyer'   And B.BuyerId=12". With any
        ' Tag other than C, B or G the clause stays empty.
        Select Case Me.Tag
            Case "C"
                WhereClause += " AND Type='Company'"
            Case "B"
                WhereClause += " AND Type='Buyer'  "
                WhereClause = WhereClause & " And B.BuyerId=" & Accid
            Case "G"
                WhereClause += " And Type='Factory' And AccType='B' "
                WhereClause = WhereClause & " And B.GENID=" & Accid
        End Select

        ' Because the Where also tests B.CompanyId, only banks that have an assignment row for
        ' this company come back.
        If Me.Tag = "C" Then
            ListQrystring = " select Distinct AccId,AccName,ShCode,Isnull(B.BankId,0) as BankId " & _
                            ",Isnull(BAccNo,'') as BAccNo " & _
                            " ,isnull(BSwiftCode,'') as BSwiftCode " & _
                            ", isnull(BUSDIBANCode,'') as BUSDIBANCode" & _
                            ",isnull(BEUROIBANCode,'') as BEUROIBANCode " & _
                            ", isnull(BGBPIBANCode,'') as BGBPIBANCode" & _
                            ", isnull(SortCode,'') as SortCode" & _
                            " from tblGenmst G " & _
                            "Left Outer join tblBankAssignDtl B " & _
                            " on(G.AccId=B.BankId And B.CompanyId=" & Val(txtName.Tag) & ")" & _
                            " Where 1=1 And B.CompanyId=" & Val(txtName.Tag) & " " & WhereClause
        ElseIf Me.Tag = "G" Then
            ' For factories the join uses txtName.Tag as GENID, while WhereClause also requires
            ' B.GENID to equal Accid and AccType 'B'. The isnull defaults give BankId 0 and empty
            ' strings, so no DBNull reaches the grid text.
            ListQrystring = "select Distinct AccId,AccName,ShCode,Isnull(B.BankId,0) as BankId " & _
                            ",Isnull(BAccNo,'') as BAccNo ,isnull(BSwiftCode,'') as BSwiftCode, isnull(BUSDIBANCode,'') as BUSDIBANCode" & _
                            ",isnull(BEUROIBANCode,'') as BEUROIBANCode, isnull(BGBPIBANCode,'') as BGBPIBANCode, isnull(SortCode,'') as SortCode from tblGenmst G " & _
                            "Left Outer join tblBankAssignDtl B on(G.AccId=B.BankId And B.GENID=" & Val(txtName.Tag) & _
                            ") Where 1=1 " & WhereClause
        Else
            ' Used for Tag "B" and any other value: joins assignment rows on BuyerId taken from
            ' txtName.Tag.
            ListQrystring = " select Distinct AccId,AccName,ShCode,Isnull(B.BankId,0) as BankId " & _
                            ",Isnull(BAccNo,'') as BAccNo ,isnull(BSwiftCode,'') as BSwiftCode, isnull(BUSDIBANCode,'') as BUSDIBANCode" & _
                            ",isnull(BEUROIBANCode,'') as BEUROIBANCode, isnull(BGBPIBANCode,'') as BGBPIBANCode, isnull(SortCode,'') as SortCode " & _
                            "from tblGenmst G Left Outer join tblBankAssignDtl B  on(G.AccId=B.BankId And B.BuyerId=" & Val(txtName.Tag) & ")" & _
                             " Where 1=1 " & WhereClause
        End If

        ' The SQL text goes to the web service, and the XML it returns is converted into a
        ' DataSet.
        xmlStr = objWF.ExecuteQuery(ListQrystring).OuterXml
        ds = GetDataSet(xmlStr, "")

        With ds
            ' An empty result returns before MaxRows is touched, so any rows already in the grid
            ' stay as they were.
            If .Tables.Count = 0 Then Exit Sub
            If .Tables(0).Rows.Count = 0 Then Exit Sub

            ' The grid is sized to the row count first; spread rows are numbered from 1, so
            ' DataSet row 0 goes to grid row 1. Example: 3 rows fill grid rows 1 to 3.
            GridBankDetails.MaxRows = .Tables(0).Rows.Count
            Dim Mainvar As Integer
            For Mainvar = 0 To .Tables(0).Rows.Count - 1
                With GridBankDetails
                    .Row = Mainvar + 1
                    .Col = 1
                    ' Column 1 shows the bank name and keeps BankId in CellTag, which is 0 when
                    ' the bank has no assignment row.
                    .Text = ds.Tables(0).Rows(Mainvar)("AccName")
                    .CellTag = ds.Tables(0).Rows(Mainvar)("BankId")
                    .Col = 2
                    .Text = ds.Tables(0).Rows(Mainvar)("BAccNo")
                    .Col = 3
                    .Text = ds.Tables(0).Rows(Mainvar)("BSwiftCode")
                    .Col = 4
                    .Text = ds.Tables(0).Rows(Mainvar)("BUSDIBANCode")
                    .Col = 5
                    .Text = ds.Tables(0).Rows(Mainvar)("BEUROIBANCode")
                    .Col = 6
                    .Text = ds.Tables(0).Rows(Mainvar)("BGBPIBANCode")
                    .Col = 7
                    .Text = ds.Tables(0).Rows(Mainvar)("SortCode")
                End With
            Next
        End With
    End Sub

    ''' <summary>
    ''' Reads the registration, VAT and tax numbers of the company whose id is in txtName.Tag,
    ''' writing one grid row per record.
    ''' </summary>
    Private Sub LoadRegandVATDetailGrid()
        Dim objWF As New WovenServ.WovenService, ds As New DataSet
        Dim xmlStr As String, ListQrystring As String
        Dim WhereClause As String = ""
        Dim SortKey As String = ""

        If Me.Tag = "C" Then
            ListQrystring = " select CompanyId,RegistrationNo,VATNo,TaxNo,Slno From tblRegAndVATDtl as R" & _
                            " Where 1=1 And R.CompanyId=" & Val(txtName.Tag)
        End If

        xmlStr = objWF.ExecuteQuery(ListQrystring).OuterXml
        ds = GetDataSet(xmlStr, "")

        With ds
            If .Tables.Count = 0 Then Exit Sub
            If .Tables(0).Rows.Count = 0 Then Exit Sub

            GrdRegAndVatDetails.MaxRows = .Tables(0).Rows.Count
            Dim Mainvar As Integer
            For Mainvar = 0 To .Tables(0).Rows.Count - 1
                With GrdRegAndVatDetails
                    .Row = Mainvar + 1
                    .Col = 1
                    ' The company id is kept in column 1's CellTag, alongside the registration
                    ' number shown there.
                    .CellTag = ds.Tables(0).Rows(Mainvar)("CompanyId")
                    .Text = ds.Tables(0).Rows(Mainvar)("RegistrationNo")
                    .Col = 2
                    .Text = ds.Tables(0).Rows(Mainvar)("VATNo")
                    .Col = 3
                    .Text = ds.Tables(0).Rows(Mainvar)("TaxNo")

                End With
            Next
        End With
    End Sub
    ''' <summary>
    ''' For Tag "G", lists the categories assigned to account Accid, with each description taken
    ''' from tblCatMst through a left join. isnull turns a missing description into an empty string
    ''' and missing ids into 0.
    ''' </summary>
    Private Sub LoadCategoryinGrid(ByVal Accid As Long)
        Dim objWF As New WovenServ.WovenService, ds As New DataSet
        Dim xmlStr As String, ListQrystring As String
        Dim WhereClause As String = ""
        Dim SortKey As String = ""

        Select Case Me.Tag
            Case "G"
                WhereClause = WhereClause & " And GENID=" & Accid
        End Select

        If Me.Tag = "G" Then
            ListQrystring = "select isnull(CatDesc,'') as CatDesc ,isnull(GenId,0) as GenId,isnull(AccType,'') as acctype ,isnull(c.CatId,0) as catId" & _
                                  " from tblCategoryAssignDtl as c" & _
                                  " left outer join tblCatMst as cm on (c.CatId=cm.CatId) " & _
                                   " Where 1=1 " & WhereClause
        End If


        xmlStr = objWF.ExecuteQuery(ListQrystring).OuterXml
        ds = GetDataSet(xmlStr, "")

        With ds
            If .Tables.Count = 0 Then Exit Sub
            If .Tables(0).Rows.Count = 0 Then Exit Sub

            GrdCategory.MaxRows = .Tables(0).Rows.Count
            Dim Mainvar As Integer
            For Mainvar = 0 To .Tables(0).Rows.Count - 1
                With GrdCategory
                    .Row = Mainvar + 1
                    .Col = 1
                    .Text = ds.Tables(0).Rows(Mainvar)("CatDesc")
                    ' The category id goes into CellTag, the same place AddCategoryDetails stores
                    ' ids for rows picked from the list.
                    .CellTag = ds.Tables(0).Rows(Mainvar)("CatId")
                End With
            Next
        End With
    End Sub

    ''' <summary>
    ''' Opens the country pick-list panel; CountryButton or BtnCountryClose hides it again.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label16.Click
        pnlcountry.Visible = True
    End Sub

    ''' <summary>
    ''' Appends the checked countries to the grid before hiding the panel.
    ''' </summary>
    Private Sub CountryButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CountryButton.Click

        AddCountryDetails()
        pnlcountry.Visible = False
        CountrySelected = True
    End Sub

    ''' <summary>
    ''' Each checked country becomes a new row at the end of GridDetails, with its trimmed name in
    ''' column 1 and Val of its second sub-item in CellTag. Val gives 0 for text that is not
    ''' numeric. Existing rows are not checked, so picking a country already in the grid adds it
    ''' again.
    ''' </summary>
    Private Sub AddCountryDetails()
        Try
            With GridDetails
                Dim intLoopindex As Integer

                For intLoopindex = 0 To CountryListView.Items.Count - 1
                    If CountryListView.Items.Item(intLoopindex).Checked = True Then
                        .MaxRows = .MaxRows + 1
                        .Row = .MaxRows
                        .Col = 1
                        .Text = Trim(CountryListView.Items.Item(intLoopindex).Text)
                        .CellTag = Val(CountryListView.Items.Item(intLoopindex).SubItems(1).Text)
                    End If
                Next

            End With
        Catch ex As Exception
            ' On an error the cursor is restored and the message is shown; rows added before the
            ' failure stay in the grid.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Works like AddCountryDetails for checked categories, appending rows to GrdCategory with the
    ''' category id in CellTag.
    ''' </summary>
    Private Sub AddCategoryDetails()
        Try
            With GrdCategory
                Dim intLoopindex As Integer

                For intLoopindex = 0 To CatListView.Items.Count - 1
                    If CatListView.Items.Item(intLoopindex).Checked = True Then
                        .MaxRows = .MaxRows + 1
                        .Row = .MaxRows
                        .Col = 1
                        .Text = Trim(CatListView.Items.Item(intLoopindex).Text)
                        .CellTag = Val(CatListView.Items.Item(intLoopindex).SubItems(1).Text)
                    End If
                Next

            End With
        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub BtnCountryClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCountryClose.Click
        pnlcountry.Visible = False
        CountrySelected = True
    End Sub

    ''' <summary>
    ''' Removes the active row from the country grid when TabCountry can take focus, otherwise from
    ''' the category grid when TabCategory can, then shrinks that grid's MaxRows by one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TabCountry.CanFocus = True Then
            Delete_Row(GridDetails.ActiveRow, GridDetails, 1)
            GridDetails.MaxRows = GridDetails.MaxRows - 1
        ElseIf TabCategory.CanFocus = True Then
            Delete_Row(GrdCategory.ActiveRow, GrdCategory, 1)
            GrdCategory.MaxRows = GrdCategory.MaxRows - 1
        End If

    End Sub

    Private Sub lnkCategory_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCategory.LinkClicked
        pnlCat.Visible = True
    End Sub

    ''' <summary>
    ''' Appends the checked categories, then hides the panel.
    ''' </summary>
    Private Sub btnCatLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCatLoad.Click
        AddCategoryDetails()
        pnlCat.Visible = False
        CatSelected = True
    End Sub

    ''' <summary>
    ''' Closing without loading still sets CatSelected.
    ''' </summary>
    Private Sub btnCatClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCatClose.Click
        pnlCat.Visible = False
        CatSelected = True
    End Sub

    Private Sub lblAddr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAddr1.Click

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub

    Private Sub TextBoxPwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxPwd.TextChanged

    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub

    Private Sub TextBoxSMTPPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxSMTPPort.TextChanged

    End Sub

    Private Sub ChkSSL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSSL.CheckedChanged

    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click

    End Sub

    Private Sub TextBoxOutSMTP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxOutSMTP.TextChanged

    End Sub

    Private Sub txtCountry_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCountry.TextChanged

    End Sub

    Private Sub txtCity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCity.TextChanged

    End Sub

    Private Sub txtMailId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMailId.TextChanged

    End Sub

    Private Sub pnlcountry_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlcountry.Paint

    End Sub

    Private Sub cmbWeekDays_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWeekDays.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' Clicking the label builds an F2 key event so the same help path as the keyboard runs.
    ''' </summary>
    Private Sub lblCompanyBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompanyBank.Click
        Dim kdevent As New KeyEventArgs(Keys.F2)
        txtCompanyBank_KeyDown(sender, kdevent)
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the company bank search.
    ''' </summary>
    Private Sub txtCompanyBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompanyBank.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CompanyBankHelp()
        End If
    End Sub

    ''' <summary>
    ''' Once the box is emptied, its Tag is reset to 0 so the cleared name leaves no stale bank id
    ''' behind.
    ''' </summary>
    Private Sub txtCompanyBank_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompanyBank.KeyUp
        If Len(Trim(txtCompanyBank.Text)) = 0 Then
            txtCompanyBank.Tag = 0
            txtCompanyBank.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Searches only company bank accounts (Type Company, AccType B), starting from the text
    ''' already typed. When Ret is True the chosen name and AccId replace the box's Text and Tag.
    ''' Otherwise the box is left unchanged.
    ''' </summary>
    Private Sub CompanyBankHelp()
        Dim objGLSearch As New clsGblSearch
        Dim strFilterStr As String
        Dim tmpComnyBankType As clsGblSearch.CompanyBankType
        strFilterStr = "  And G.Type='Company'  And G.AccType='B'  "
        tmpComnyBankType = objGLSearch.CompanyBankTypeHelp(Trim(txtCompanyBank.Text), strFilterStr)
        If tmpComnyBankType.Ret = True Then
            txtCompanyBank.Text = tmpComnyBankType.AccName
            txtCompanyBank.Tag = tmpComnyBankType.AccId
        End If
    End Sub

    ''' <summary>
    ''' Runs the company bank search once for every grid row in order, each time starting from that
    ''' row's column 1 text. An accepted pick overwrites the name and the CellTag id. Example: with
    ''' 3 rows the help opens three times, even if only one row needs changing.
    ''' </summary>
    Private Sub MultipleCompanyBankHelp()
        Dim objGLSearch As New clsGblSearch
        Dim strFilterStr As String
        Dim Srow As Integer
        Dim tmpComnyBankType As clsGblSearch.CompanyBankType


        strFilterStr = "  And G.Type='Company'  And G.AccType='B'  "
        Srow = 0
        With GridBankDetails
            For Srow = 1 To .MaxRows
                .Row = Srow
                .Col = 1

                tmpComnyBankType = objGLSearch.CompanyBankTypeHelp(Trim(.Text), strFilterStr)
                If tmpComnyBankType.Ret = True Then
                    .Row = Srow
                    .Col = 1
                    .Text = tmpComnyBankType.AccName
                    .CellTag = tmpComnyBankType.AccId

                End If
            Next
        End With
    End Sub

    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Dim kdevent As New KeyEventArgs(Keys.F2)
        txtCompany_KeyDown(sender, kdevent)
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            rBankCompanyDet()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the company box resets its Tag to 0, as txtCompanyBank_KeyUp does.
    ''' </summary>
    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Len(Trim(txtCompany.Text)) = 0 Then
            txtCompany.Tag = 0
            txtCompany.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter or F2 anywhere in the bank grid starts the row-by-row search over the whole grid.
    ''' </summary>
    Private Sub SpreadDetail_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridBankDetails.KeyDownEvent
        If e.keyCode = Keys.Enter Or e.keyCode = Keys.F2 Then
            MultipleCompanyBankHelp()
        End If
    End Sub

    Private Sub ButtonAddrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddrow.Click
        Add_Delete_Row(GridBankDetails, True)
    End Sub

    Private Sub ButtonDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteRow.Click
        Add_Delete_Row(GridBankDetails, False)
    End Sub

    ''' <summary>
    ''' Acts on GridBankDetails when the selected tab's caption is "Bank", otherwise on
    ''' GrdRegAndVatDetails. Adding raises MaxRows, inserts a blank row after the active one and
    ''' moves to column 1 of it. Example: with 4 rows and row 2 active, MaxRows becomes 5, a blank
    ''' row is inserted at 3 and the active cell becomes column 1, row 3.
    ''' </summary>
    Private Sub Add_Delete_Row(ByVal objspread As Object, ByVal AddRow As Boolean)
        If TabControl1.SelectedTab.Text = "Bank" Then
            With GridBankDetails
                If AddRow = True Then
                    .MaxRows = .MaxRows + 1
                    .InsertRows(.ActiveRow + 1, 1)
                    .SetActiveCell(1, .ActiveRow + 1)
                    .Focus()
                Else
                    ' Deleting removes the active row, lowers MaxRows by one and puts the active
                    ' cell back in column 1 of the same row number.
                    .DeleteRows(.ActiveRow, 1)
                    .MaxRows = .MaxRows - 1
                    .SetActiveCell(1, .ActiveRow)
                    .Focus()
                End If
            End With
        Else
            With GrdRegAndVatDetails
                If AddRow = True Then
                    .MaxRows = .MaxRows + 1
                    .InsertRows(.ActiveRow + 1, 1)
                    .SetActiveCell(1, .ActiveRow + 1)
                    .Focus()
                Else
                    .DeleteRows(.ActiveRow, 1)
                    .MaxRows = .MaxRows - 1
                    .SetActiveCell(1, .ActiveRow)
                    .Focus()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Every key release blanks both the text and the Tag, so typed text never stays in the box.
    ''' The Tag is set to an empty string here, not 0 as the other boxes use.
    ''' </summary>
    Private Sub TxtBuyerGrp_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuyerGrp.KeyUp
        TxtBuyerGrp.Text = ""
        TxtBuyerGrp.Tag = ""
    End Sub
End Class
