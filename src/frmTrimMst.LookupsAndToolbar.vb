' Holds the event handlers for the trim master form: lookup pickers, keystroke filters and toolbar
' commands. Each picker for UOM, rate UOM, currency and category opens a clsGblSearch help dialog.
' A confirmed pick writes a display value into the textbox and an id into its Tag, and clicking
' the caption label sends a synthetic F2 through the same KeyDown path. The toolbar handler sets
' Optype before it calls Save, so Save and HistorySave both read the mode the user chose. Numeric
' boxes filter keys through CheckNumber and then strip spaces and hyphens after each change.
Imports System.ComponentModel

Partial Public Class frmTrimMst
    Inherits System.Windows.Forms.Form

#Region "Code Added For Category Base on 16/10/04 Temp Variable"



    ''' <summary>
    ''' Counts MstVTrimMst rows whose Id equals the numeric value of TxtItemcode.Tag and returns
    ''' True when the count is above zero. An empty Tag goes through Val as 0. If the returned XML
    ''' yields no tables, result keeps its default of False.
    ''' </summary>
    Private Function chkDel() As Boolean
        Dim ds As New DataSet
        Dim sqlStr As String
        Dim xmlstr As String
        Dim WovenServ As New WovenServ.WovenService
        Dim result As Boolean
        sqlStr = "Select Count(*) as NoCount from MstVTrimMst where Id = " & Val(TxtItemcode.Tag) & ""
        xmlstr = WovenServ.ExecuteQuery(sqlStr).OuterXml
        ds = GetDataSet(xmlstr, "")
        If ds.Tables.Count > 0 Then
            ' A Count(*) query always returns one row, so indexing Rows(0) is sound whenever a
            ' table came back.
            If Val(ds.Tables(0).Rows(0)(0)) > 0 Then
                result = True
            End If
        End If
        chkDel = result
    End Function

#End Region

#Region "TxtGradeA_number only Event"
    ''' <summary>
    ''' The Boolean from CheckNumber becomes e.Handled, so True throws the key away before it
    ''' reaches the box. The current text goes in too, so the check can weigh the key against what
    ''' is already typed.
    ''' </summary>
    Private Sub TxtGradeA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtGradeA.KeyPress
        Dim clsgbl As New clsGblSearch
        Dim Currency As String
        Currency = TxtGradeA.Text

        e.Handled = clsgbl.CheckNumber(Currency, 3, e)

    End Sub
#End Region

#Region "TxtGradeB_number only Event"
    Private Sub TxtGradeB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtGradeB.KeyPress
        Dim clsgbl As New clsGblSearch
        Dim Currency As String
        Currency = TxtGradeB.Text

        e.Handled = clsgbl.CheckNumber(Currency, 3, e)
    End Sub
#End Region

#Region "TxtGradeA_TextChanged"
    ''' <summary>
    ''' Setting Text inside its own TextChanged raises the event again. The second pass finds
    ''' nothing left to trim or strip, writes the same string and stops. For example " -12.5 "
    ''' becomes "12.5", and the next pass leaves "12.5" as it is.
    ''' </summary>
    Private Sub TxtGradeA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGradeA.TextChanged

        Dim strText As String
        strText = Trim(TxtGradeA.Text)
        TxtGradeA.Text = strText.Replace("-", "")

    End Sub
#End Region

#Region "TxtGradeB_TextChanged"
    ''' <summary>
    ''' Same hyphen and space stripping as TxtGradeA. It pairs with the KeyPress filter, which only
    ''' sees typed keys.
    ''' </summary>
    Private Sub TxtGradeB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGradeB.TextChanged

        Dim strText As String
        strText = Trim(TxtGradeB.Text)
        TxtGradeB.Text = strText.Replace("-", "")
    End Sub
#End Region

#Region "txtOpStock_KeyPress"
    Private Sub txtOpStock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOpStock.KeyPress
        Dim clsgbl As New clsGblSearch
        Dim Currency As String
        Currency = txtOpStock.Text

        e.Handled = clsgbl.CheckNumber(Currency, 3, e)
    End Sub
#End Region

#Region "txtOpStock_TextChanged"
    ''' <summary>
    ''' Applies the same cleanup to the opening stock box.
    ''' </summary>
    Private Sub txtOpStock_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOpStock.TextChanged

        Dim strText As String
        strText = Trim(txtOpStock.Text)
        txtOpStock.Text = strText.Replace("-", "")
    End Sub
#End Region

#Region "TxtRate_KeyPress"
    Private Sub txtRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRate.KeyPress
        Dim clsgbl As New clsGblSearch
        Dim Currency As String
        Currency = txtRate.Text

        e.Handled = clsgbl.CheckNumber(Currency, 3, e)
    End Sub
#End Region

#Region "TxtRate_TextChanged"
    ''' <summary>
    ''' Applies the same cleanup to the rate box.
    ''' </summary>
    Private Sub txtRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRate.TextChanged
        Dim strText As String
        strText = Trim(txtRate.Text)
        txtRate.Text = strText.Replace("-", "")
    End Sub
#End Region


#Region "txtDivide_TextChanged"
    ''' <summary>
    ''' txtDivide gets the hyphen and space cleanup but no KeyPress filter here.
    ''' </summary>
    Private Sub txtDivide_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDivide.TextChanged
        Dim strText As String
        strText = Trim(txtDivide.Text)
        txtDivide.Text = strText.Replace("-", "")

    End Sub
#End Region

#Region "frmTrimMst_Closing"

    ''' <summary>
    ''' Resets the shared GuIdentity to "T" whenever the form closes, whether through the Exit
    ''' button or the window's own close.
    ''' </summary>
    Private Sub frmTrimMst_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        GuIdentity = "T"
    End Sub

#End Region

#Region "Txtitemdesc_KeyDown"
    Private Sub txtitemdesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtitemdesc.KeyDown

    End Sub
#End Region

#Region "Txitemdesc_KeyPress"
    ''' <summary>
    ''' Swallows single-quote keystrokes so they never enter the description. The size, color and
    ''' style boxes repeat this rule.
    ''' </summary>
    Private Sub txtitemdesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtitemdesc.KeyPress

        If e.KeyChar = "'"c Then
            e.Handled = True
        End If

    End Sub

#End Region

#Region "Txtsize_KeyPress"
    Private Sub txtSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSize.KeyPress

        If e.KeyChar = "'"c Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Txtitemdesc_KeyUp"
    Private Sub txtitemdesc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtitemdesc.KeyUp

    End Sub
#End Region

#Region "txtColor_KeyPress"
    Private Sub txtColor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtColor.KeyPress

        If e.KeyChar = "'"c Then
            e.Handled = True
        End If

    End Sub
#End Region

#Region "Txtstyle_KeyPress"
    Private Sub txtStyle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStyle.KeyPress
        If e.KeyChar = "'"c Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "txtRateUOM_KeyDown Event"
    Private Sub txtRateUOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRateUOM.KeyDown
        ' Both Enter and F2 open the rate UOM lookup.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            RateUOMHelp()
        End If
    End Sub
#End Region

#Region "lblRateUOM_Click Event"

    ''' <summary>
    ''' Builds a fake F2 key event so a label click takes the same path as pressing F2 in the box.
    ''' </summary>
    Private Sub lblRateUOM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRateUOM.Click
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtRateUOM_KeyDown(sender, e1)
    End Sub
#End Region

#Region "RateUOMHelp"
    ''' <summary>
    ''' Opens the UOM master help titled for rate UOM. Only a confirmed selection (Ret True) changes
    ''' the box. The trimmed code is shown and the trimmed id is kept in Tag. Cancelling leaves both
    ''' as they were.
    ''' </summary>
    Private Sub RateUOMHelp()
        Dim clsgbl As New clsGblSearch
        Dim Currency As clsGblSearch.UOMType
        Currency = Nothing
        Currency = clsgbl.UOMMasterHelp("", "UOM Master", "", 1, "Rate UOM")
        If Currency.Ret = True Then
            txtRateUOM.Text = Trim(Currency.UOMCode)
            txtRateUOM.Tag = Trim(Currency.UOMId)
        End If
        Currency = Nothing
        clsgbl = Nothing
    End Sub
#End Region

#Region "UOMHelp"
    ''' <summary>
    ''' Same as RateUOMHelp, but it fills txtUOM with the plain "UOM" caption.
    ''' </summary>
    Private Sub UOMHelp()
        Dim clsgbl As New clsGblSearch
        Dim Currency As clsGblSearch.UOMType
        Currency = Nothing
        Currency = clsgbl.UOMMasterHelp("", "UOM Master", "", 1, "UOM")
        If Currency.Ret = True Then
            txtUOM.Text = Trim(Currency.UOMCode)
            txtUOM.Tag = Trim(Currency.UOMId)
        End If
        Currency = Nothing
        clsgbl = Nothing
    End Sub
#End Region


#Region "Code Added For Category Base on 16/10/04"
    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being set. The
    ''' Checked test makes only the newly chosen option act. It sets Ittype to "T", turns its own
    ''' caption green and the others navy, and clears SelectType.
    ''' </summary>
    Private Sub OptTrims_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptTrims.CheckedChanged
        If OptTrims.Checked = True Then
            Ittype = "T"
            OptTrims.ForeColor = Color.Green
            optPack.ForeColor = Color.Navy
            OptOthers.ForeColor = Color.Navy
            SelectType = ""
        End If


    End Sub

    ''' <summary>
    ''' Sets Ittype to "P" and highlights the pack option.
    ''' </summary>
    Private Sub optPack_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles optPack.CheckedChanged
        If optPack.Checked = True Then
            Ittype = "P"
            OptTrims.ForeColor = Color.Navy
            optPack.ForeColor = Color.Green
            OptOthers.ForeColor = Color.Navy
            SelectType = ""
        End If
    End Sub

    ''' <summary>
    ''' Sets Ittype to "O" and highlights the others option.
    ''' </summary>
    Private Sub OptOthers_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptOthers.CheckedChanged
        If OptOthers.Checked = True Then
            Ittype = "O"
            OptTrims.ForeColor = Color.Navy
            optPack.ForeColor = Color.Navy
            OptOthers.ForeColor = Color.Green
            SelectType = ""
        End If
    End Sub

#End Region

#Region "lblUOM"
    Private Sub lblUOM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUOM.Click
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtUOM_KeyDown(sender, e1)
    End Sub
#End Region

#Region "txtUOM KeyDown"
    Private Sub txtUOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUOM.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            UOMHelp()
        End If
    End Sub
#End Region

#Region "tbrGeneral_ButtonClick"
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Tag is an Object, so each Case compares it with a string. A button whose Tag matches no
        ' case, or matches "Print", does nothing.
        Select Case e.Button.Tag
            Case "Add"
                ' Optype must be "New" before Save runs. Add also clears the fields, enables
                ' editing, defaults Active to checked and locks the item code box.
                Optype = "New"
                Call ToolbarWhenAdd(tbrGeneral)
                Call clear()
                Call ena_Dis(True)
                chkActive.Checked = True
                TxtItemcode.Enabled = False
                txtitemdesc.Focus()
            Case "Edit"
                Optype = "Edit"
                ' Edit keeps the item code enabled but read-only, and hides toolbar button index
                ' 9.
                Call GenrForTblr(e, tbrGeneral, Me)
                Call ena_Dis(True)
                TxtItemcode.ReadOnly = True
                txtitemdesc.Focus()
                tbrGeneral.Buttons(9).Visible = False


            Case "Delete"
                '________Check Reference start
                StrTemp = IdStyleList()

                If Len(StrTemp) > 0 Then
                    MsgBox(StrTemp, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If
                '________ Check Reference End 
                If MsgBox("Do U Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Optype is set just before Save, so Save sees "Delete" rather than the previous
                ' mode.
                Optype = "Delete"
                Save()

            Case "Exit"
                ' Init runs before Close, and the Closing handler then resets GuIdentity.
                Call Init()
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                ' Answering No keeps any unsaved edits. Yes resets the form, clears Optype and
                ' restores the load-time toolbar with button 9 hidden.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Call Init()
                Optype = ""
                Call ToolbarWhenLoad(tbrGeneral)
                tbrGeneral.Buttons(9).Visible = False
                Call ena_Dis(True)
            Case "Help"
                ' Help opens record retrieval rather than a help text.
                Retrieve()
            Case "Print"
        End Select
    End Sub
#End Region

    Private Sub lblCurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCurrency.Click
        Call currencyHelp(Trim(txtCurrency.Text))
    End Sub

    Private Sub txtCurrency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrency.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Call currencyHelp(Trim(txtCurrency.Text))
        End If
    End Sub

#Region "Currency HELP"
    ''' <summary>
    ''' clsgbl is typed as Object, so the CountryMaster call is resolved at run time. It is
    ''' prefilled with the current text. A cancelled lookup returns before either field changes.
    ''' Otherwise the currency text is shown and Tag gets the numeric Val of the country id. Any
    ''' exception is shown in a message box instead of propagating.
    ''' </summary>
    Private Sub currencyHelp(ByVal strDefltxt As String)
        Dim clsgbl As Object = New clsGblSearch
        Dim Country As clsGblSearch.CountryType


        Try
            Country = clsgbl.CountryMaster("", "Currency Help", Trim(strDefltxt), 3)
            If Country.Ret = False Then Exit Sub
            txtCurrency.Text = Trim(Country.Currency)
            txtCurrency.Tag = Val(Country.CountryId)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
#End Region

    Private Sub _lblComponent_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _lblComponent_4.Click

    End Sub

    Private Sub txtCurrency_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrency.KeyUp
        ' Emptying the box also clears the stored id, so an old selection is not saved after the
        ' text is gone.
        If Len(txtCurrency.Text) = 0 Then txtCurrency.Tag = ""
    End Sub

    Private Sub txtRateUOM_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRateUOM.KeyUp
        ' Same reset for the rate UOM id.
        If Len(txtRateUOM.Text) = 0 Then txtRateUOM.Tag = ""
    End Sub

#Region "History table updation"
    ''' <summary>
    ''' Loads the shared Common history fields and then calls SaveHistory. The transaction type is
    ''' the current Optype, so this has to run before Optype is reset. The form id is fixed at 24.
    ''' </summary>
    Private Sub HistorySave()
        Common.History_Form_Id = 24
        Common.History_Transaction_Comments = "Trim Desc : " & Trim(txtitemdesc.Text)
        Common.History_Transaction_Type = Optype
        ' Keeps the first 200 characters of the track-changes note. A 250-character note is stored
        ' as its first 200.
        Common.History_TrackChanges = Microsoft.VisualBasic.Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        Call Common.SaveHistory()
    End Sub
#End Region

    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' InputBox returns an empty string on Cancel, so cancelling clears any earlier note.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

    Private Sub lblCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCat.Click
        ' Sends a synthetic F2 so the label opens the category lookup.
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call txtcatgory_KeyDown(sender, e1)
    End Sub


    Private Sub txtcatgory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcatgory.TextChanged

    End Sub

    Private Sub txtCurrency_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurrency.TextChanged

    End Sub

    Private Sub txtcatgory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcatgory.KeyDown
        ' Enter or F2 opens the category help, prefilled with the current text and showing
        ' CatDesc. A confirmed pick stores the trimmed CatId in Tag and shows the description.
        ' Cancelling changes nothing, and errors appear in a message box.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Dim clsgbl As New clsGblSearch
            Dim sCategory As clsGblSearch.CatType
            sCategory = Nothing
            Try
                sCategory = clsgbl.CategoryMasterHelp("", "Category", Trim(txtcatgory.Text), 1, "CatDesc")
                If sCategory.Ret = True Then
                    txtcatgory.Tag = Trim(sCategory.CatId)
                    txtcatgory.Text = Trim(sCategory.CatDesc)
                End If
                sCategory = Nothing
                clsgbl = Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End If
    End Sub

End Class
