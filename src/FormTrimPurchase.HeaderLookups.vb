' Handles the lookups for the purchase header fields and resets the form. For vendor, company,
' currency, buyer, item and bank, pressing F2 or Enter in the text box, or clicking its label,
' opens a clsGblSearch dialog. The chosen name is written into the box's Text and, except for the
' item, its numeric id into Tag. KeyUp handlers clear Tag once a box is emptied, so a stale id
' never sits behind blank text. Init puts the form back to its starting state and pre-fills
' company and currency.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.data.sqlclient

Partial Public Class FormTrimPurchase
    Inherits System.Windows.Forms.Form

    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList

    Private Sub LabelVendor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelVendor.Click
        ' A synthetic F2 key event routes the label click through the same KeyDown path as the
        ' keyboard.
        Dim keyascii As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxVendor_KeyDown(sender, keyascii)
    End Sub
    Private Sub VendorHelp()
        Dim mWhere As String
        Dim db As New clsGblSearch
        Dim s As clsGblSearch.GenMasterType
        s = New clsGblSearch.GenMasterType
        ' Val of an empty or non-numeric Tag is 0, so the lookup runs only while no vendor id is
        ' held; after a pick, F2 and Enter do nothing until KeyUp clears Tag by emptying the box.
        If Val(TextBoxVendor.Tag) = 0 Then

            Try
                ' mWhere is unassigned, and concatenating onto it yields just this leading
                ' fragment, which limits the search to account types T and P.
                mWhere = mWhere & " And AccType in ('T', 'P')"
                s = db.GeneralMaster(mWhere, "Vendor Help", Trim(TextBoxVendor.Text))
                ' Name and id are copied straight from the result; an id that Val reads as 0
                ' leaves the lookup gate open.
                TextBoxVendor.Text = Trim(s.AccName)
                TextBoxVendor.Tag = Val(s.AccId)
                ' Focus moves on only when the date picker is enabled, since a disabled control
                ' cannot take focus.
                If DateTimePickerPODate.Enabled = True Then
                    DateTimePickerPODate.Focus()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
            Exit Sub
        End If

    End Sub
    Private Sub TextBoxVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxVendor.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            VendorHelp()
        End If
    End Sub

    Private Sub TextBoxVendor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxVendor.KeyUp
        ' Emptying the box resets Tag, which reopens the gate in VendorHelp.
        If Len(TextBoxVendor.Text) = 0 Then TextBoxVendor.Tag = ""
    End Sub

    Private Sub LabelCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCompany.Click
        CompanyHelp()
    End Sub

    Private Sub CompanyHelp()
        Dim mcompany As clsGblSearch.CompanyType
        Dim db As New clsGblSearch

        mcompany = New clsGblSearch.CompanyType
        mcompany = db.CompanyHelp(Trim(TextBoxCompany.Text))
        ' Only a confirmed selection replaces the company, so a cancelled dialog keeps the
        ' previous name and id.
        If mcompany.Ret = True Then
            TextBoxCompany.Text = Trim(mcompany.Company)
            TextBoxCompany.Tag = Val(mcompany.CompanyId)
        End If
    End Sub
    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            CompanyHelp()
        End If

    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Len(TextBoxCompany.Text) = 0 Then TextBoxCompany.Tag = ""
    End Sub

    Private Sub LabelCurrency_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCurrency.Click
        currencyHelp()
    End Sub
    Private Sub currencyHelp()
        Dim obj As Object
        Dim s As clsGblSearch.CountryType
        ' Declaring obj as Object makes the CountryMaster call late-bound, which Option Strict Off
        ' allows.
        obj = New clsGblSearch 'For Late Binding to easify by declaring as new
        s = obj.CountryMaster("", "Currency Help", Trim(TextBoxCurrency.Text), 2)
        ' When nothing is chosen, the text, Tag and focus all stay as they were.
        If s.Ret = False Then Exit Sub
        TextBoxCurrency.Text = Trim(s.Currency)
        TextBoxCurrency.Tag = Val(s.CountryId)
        ComboBoxSource.Focus()
    End Sub
    Private Sub TextBoxCurrency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCurrency.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            currencyHelp()
        End If

    End Sub

    Private Sub TextBoxCurrency_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCurrency.KeyUp
        If Len(TextBoxCurrency.Text) = 0 Then TextBoxCurrency.Tag = ""
    End Sub

    Private Sub LabelBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click
        BuyerHelp()
    End Sub

    Private Sub BuyerHelp()
        Dim ms As clsGblSearch.BuyerType
        Dim db As New clsGblSearch

        ms = New clsGblSearch.BuyerType
        ms = db.BuyerHelp(Trim(TextBoxBuyer.Text), False, 0)

        ' Focus goes to ComboBoxShow only after a confirmed buyer and only if that control is
        ' enabled.
        If ms.Ret = True Then
            TextBoxBuyer.Text = Trim(ms.Buyer)
            TextBoxBuyer.Tag = Val(ms.BuyerId)
            If ComboBoxShow.Enabled = True Then
                ComboBoxShow.Focus()
            End If
        End If
    End Sub

    Private Sub TextBoxBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            BuyerHelp()
        End If
    End Sub

    Private Sub TextBoxBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyUp
        If Len(TextBoxBuyer.Text) = 0 Then TextBoxBuyer.Tag = ""
    End Sub

    Private Sub LabelItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelItem.Click
        TrimHelp()
    End Sub

    Private Sub TrimHelp()
        Dim GE As String
        Dim grp As String
        Dim db As New clsGblSearch
        Dim item As clsGblSearch.GeneralDistinctHlp
        item = New clsGblSearch.GeneralDistinctHlp
        GE = " "
        grp = ""
        ' The earlier assignments are superseded; "1=1" is an always-true condition, so it
        ' excludes no row of tblTrimMst.
        GE = "1=1"
        grp = "tblTrimMst"
        ' A distinct lookup on ItemDesc returns only text, so TextBoxItem.Tag is never set here
        ' and only KeyUp touches it.
        item = db.GeneralDistinctHelp("ItemDesc", "ItemDesc", grp, GE, Trim(TextBoxItem.Text))
        If item.Ret = True Then
            TextBoxItem.Text = item.RetVal
        End If
        ' Releasing the result is harmless because the chosen text has already been copied.
        item = Nothing
    End Sub

    Private Sub TextBoxItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            TrimHelp()
        End If
    End Sub

    Private Sub TextBoxItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyUp
        If Len(TextBoxItem.Text) = 0 Then TextBoxItem.Tag = ""
    End Sub

    Private Sub LabelBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelBank.Click
        Dim keyascii As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxBank_KeyDown(sender, keyascii)
    End Sub

    Private Sub TextBoxBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBank.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            BankHelp()
            ' Focus jumps to the billing address after the dialog whatever its outcome.
            TextBoxBillAddress1.Focus()
        End If
    End Sub
    Private Sub TextBoxBank_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBank.KeyUp
        ' Trim makes whitespace-only text clear Tag too, unlike the Len checks on the other boxes.
        If Trim(TextBoxBank.Text) = "" Then TextBoxBank.Tag = ""
    End Sub

    Private Sub BankHelp()
        Dim mWhere As String
        Dim db As New clsGblSearch
        Dim S As clsGblSearch.GenMasterType
        S = New clsGblSearch.GenMasterType

        ' Same pattern as the vendor filter but restricted to type B, and with no Tag gate, so
        ' every F2 or Enter searches again.
        mWhere = mWhere & " And AccType in ('B')"
        S = db.GeneralMaster(mWhere, "Bank Help", Trim(TextBoxBank.Text))
        TextBoxBank.Text = Trim(S.AccName)
        TextBoxBank.Tag = Val(S.AccId)
    End Sub

    ''' <summary>
    ''' Fields are cleared and the header and detail sections disabled first, so the defaults
    ''' written afterwards are the last values set.
    ''' </summary>
    Private Sub Init()
        TabControl1.SelectedIndex = 0
        OpType = ""
        ClearText()
        Ena_Head(False)
        Ena_Det(False)
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(8).Visible = False
        TextBoxPONo.Enabled = True
        TextBoxCompany.Enabled = True
        ' The company defaults to the global company details rather than staying blank.
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        TextBoxVendor.Enabled = True
        TextBoxVendor.Focus()
        CheckBoxSelect.Checked = True
        ' The currency box gets text but no Tag, so it holds no country id until currencyHelp
        ' runs.
        TextBoxCurrency.Text = "USD"


    End Sub


End Class
