' Lets the user pick report filters (company, buyer, season, garment, style, IPO number, item
' type) through lookup dialogs, then runs one of four status reports chosen by the form's Tag. A
' filter textbox keeps its display text in Text and its chosen id, or a quoted SQL list, in Tag.
' Later lookups read the Tags of earlier fields to narrow their SQL conditions, so a company and
' buyer picked first limit the seasons, garments, styles and IPOs offered. butShow_Click routes on
' the form Tag, and TrimStatusReport builds a condition, fetches two datasets, asks for
' confirmation and shows the report.
Imports System.Data.SqlClient
Imports IT
Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

#Region "Help"
    ''' <summary>
    ''' Central lookup routine; StrDefText seeds the dialog's search text and StrCond is an extra
    ''' filter that only the IPO branch keeps, since the garment, season and style branches
    ''' overwrite it. On a confirmed pick it writes Text and Tag of the matching textbox and may
    ''' move focus on; on a cancelled lookup nothing changes.
    ''' </summary>
    Private Sub Help(ByVal HelpId As String, Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "")
        Dim StrHlp(2) As String, StrFields(2) As String
        Dim ClsTrans As New clsGblSearch

        If HelpId = "Style" Then

        ElseIf UCase(HelpId) = "COMPANY" Then
            Dim RetVal As clsGblSearch.CompanyType
            Cursor = Cursors.WaitCursor
            RetVal = ClsTrans.CompanyHelp(StrDefText)
            Cursor = Cursors.Default
            If RetVal.Ret = True Then
                txtCompany.Text = Trim(RetVal.Company)
                ' Val turns the id into a number, so a non-numeric id ends up as 0, which the key
                ' handlers read as "nothing chosen yet".
                txtCompany.Tag = Val(RetVal.CompanyId)
                ' Focus moves on to buyer, the next field in the filter chain, only when that box
                ' is enabled.
                If txtBuyer.Enabled = True Then
                    txtBuyer.Focus()
                End If
            Else
                Exit Sub
            End If
        ElseIf UCase(HelpId) = "BUYER" Then
            Dim GenBuyer As New clsGblSearch, ReturnVal As clsGblSearch.BuyerType
            ReturnVal = GenBuyer.BuyerHelp(StrDefText, False, 0)
            If ReturnVal.Ret = False Then Exit Sub
            txtBuyer.Text = ReturnVal.Buyer
            txtBuyer.Tag = ReturnVal.BuyerId
            ' After a buyer is chosen, focus jumps to season, the next filter.
            With txtSeason
                .Focus()
            End With
        ElseIf UCase(HelpId) = "IPO" Then
            Dim RetVal As clsGblSearch.IPONOMulti
            Dim ClsIpo As New clsGblSearch
            ' Appending a constant true clause lets every later clause start with " and"; with
            ' buyer 12 and season 3 this part reads " and 1=1 and BuyerId=12 and SeasonId=3".
            StrCond = StrCond + " and 1=1"
            If Val(txtCompany.Tag) > 0 Then StrCond = StrCond & "and CompanyId=" & Val(txtCompany.Tag)
            If Val(txtBuyer.Tag) > 0 Then StrCond = StrCond & " and BuyerId=" & Val(txtBuyer.Tag)
            If Val(txtSeason.Tag) > 0 Then StrCond = StrCond & " and SeasonId=" & Val(txtSeason.Tag)
            If Val(txtGarment.Tag) > 0 Then
                StrCond = StrCond & " and GarmentId=" & Val(txtGarment.Tag)
            End If
            ' The style Tag already holds a quoted comma list such as 'A','B', so it drops
            ' straight into the IN list.
            If Trim(txtStyle.Tag) <> "" Then
                StrCond = StrCond & " and Style in (" & UCase(Trim(txtStyle.Tag)) & ")"
            End If

            ' Any order type other than "Bulk" restricts the IPO list to samples.
            If cboType.Text = "Bulk" Then
                StrCond = StrCond & " and OrderType= 'B'"
            Else
                StrCond = StrCond & " and OrderType= 'S'"
            End If

            If Len(StrCond) > 0 Then
                StrCond = StrCond & " and Closed = 'N'"
            Else
                StrCond = StrCond & " Closed = 'N'"
            End If

            ' The form Tag names the report mode: fabric status adds FabSpec, trim status adds
            ' TrimSpec, and the two issue modes add neither.
            If Me.Tag = "OrdFabStatus" Then
                StrCond = StrCond & " and FabSpec = 'Y' "
            ElseIf Me.Tag = "OrdTrimStatus" Then
                StrCond += " and TrimSpec = 'Y'"
            End If
            ' Index 0 of CboDiv means no division filter; otherwise the first letter of the
            ' division text is used as the Gender code, so text "Xyz" adds Gender = 'X'.
            If CboDiv.SelectedIndex <> 0 Then
                StrCond &= " And Gender = '" & Microsoft.VisualBasic.Left(CboDiv.Text, 1) & "'"
            End If

            ' The typed IPO text replaces whatever search text the caller passed.
            StrDefText = Trim(txtIPONO.Text)

            RetVal = ClsIpo.IPOHelpMulti(StrDefText, StrCond, False, False, False)

            If RetVal.Ret = False Then
                Exit Sub
            Else
                ' Company and buyer are copied back from the result only when exactly one IPO was
                ' picked.
                If UBound(RetVal.Ipono) = 0 Then
                    txtCompany.Text = Trim(RetVal.Company(0))
                    txtCompany.Tag = Val(RetVal.CompanyID(0))
                    txtBuyer.Text = Trim(RetVal.Buyer(0))
                    txtBuyer.Tag = Val(RetVal.BuyerID(0))
                End If
                ' Text shows Val of the first IPO and the trimmed rest; Tag quotes each with
                ' embedded quotes doubled, so picks 101 and 10'2 give Tag '101','10''2'.
                txtIPONO.Text = Val(RetVal.Ipono(0))
                txtIPONO.Tag = "'" & Replace(Trim(RetVal.Ipono(0)), "'", "''") & "'"
                For I As Integer = 1 To UBound(RetVal.Ipono)
                    txtIPONO.Text = txtIPONO.Text & "," & Trim(RetVal.Ipono(I))
                    txtIPONO.Tag = txtIPONO.Tag & "," & "'" & Replace(Trim(RetVal.Ipono(I)), "'", "''") & "'"
                Next

            End If
        ElseIf UCase(HelpId) = "GARMENT" Then
            StrHlp = New String(2) {}
            StrFields = New String(2) {}
            Dim RetVal As clsGblSearch.GeneralDistinctHlp
            StrHlp(0) = "Garment"
            StrHlp(1) = "GarmentId"
            StrFields(0) = "Garment"
            StrFields(1) = "GarmentId"

            ' The condition is rebuilt from scratch; len(Garment)>0 drops blank garments and
            ' serves as the base that " and" clauses extend.
            StrCond = "len(Garment)>0"
            If Val(txtCompany.Tag) > 0 Then StrCond = StrCond & "and CompanyId=" & Val(txtCompany.Tag)
            If Val(txtBuyer.Tag) > 0 Then StrCond = StrCond & " and BuyerId=" & Val(txtBuyer.Tag)
            If Val(txtSeason.Tag) > 0 Then StrCond = StrCond & " and SeasonId=" & Val(txtSeason.Tag)
            If Trim(txtStyle.Tag) <> "" Then
                StrCond = StrCond & " and Style in(" & Trim(txtStyle.Tag) & ")  "
            End If
            If CboDiv.SelectedIndex <> 0 Then
                StrCond &= " And Gender = '" & Microsoft.VisualBasic.Left(CboDiv.Text, 1) & "'"
            End If
            ' Distinct lookup over QryBookedOrders returning the garment name for Text and its id
            ' for Tag.
            RetVal = ClsTrans.GeneralDistinctHelpID("Garment", "Garment,GarmentId", StrHlp, StrFields, "QryBookedOrders", StrCond, StrDefText)
            If RetVal.Ret = True Then
                txtGarment.Text = RetVal.RetVal
                txtGarment.Tag = RetVal.RetValID
            End If
        ElseIf UCase(HelpId) = "SEASON" Then
            StrHlp = New String(2) {}
            StrFields = New String(2) {}
            Dim RetVal As clsGblSearch.GeneralDistinctHlp
            StrHlp(0) = "Season"
            StrHlp(1) = "SeasonId"
            StrFields(0) = "Season"
            StrFields(1) = "Seasonid"
            ' Seasons are narrowed only by company and buyer, not by garment or style.
            StrCond = "len(Season)>0"
            If Val(txtCompany.Tag) > 0 Then StrCond = StrCond & "and CompanyId=" & Val(txtCompany.Tag)
            If Val(txtBuyer.Tag) > 0 Then StrCond = StrCond & " and BuyerId=" & Val(txtBuyer.Tag)

            RetVal = ClsTrans.GeneralDistinctHelpID("Season", "Season,SeasonId", StrHlp, StrFields, "QryBookedOrders", StrCond, StrDefText)
            If RetVal.Ret = True Then
                txtSeason.Text = RetVal.RetVal
                txtSeason.Tag = RetVal.RetValID
                ' Focus moves on to garment, the next filter, when that box is enabled.
                If txtGarment.Enabled = True Then
                    txtGarment.Focus()
                End If
            End If
        ElseIf UCase(HelpId) = "STYLE" Then
            Dim RetVal As clsGblSearch.GeneralDistinctHlpMulti

            StrCond = "len(Style)>0"
            If Val(txtCompany.Tag) > 0 Then StrCond = StrCond & "and CompanyId=" & Val(txtCompany.Tag)
            If Val(txtBuyer.Tag) > 0 Then StrCond = StrCond & " and BuyerId=" & Val(txtBuyer.Tag)
            If Val(txtSeason.Tag) > 0 Then StrCond = StrCond & " and SeasonId=" & Val(txtSeason.Tag)

            ' Unlike the IPO branch, an order type other than Sample or Bulk adds no order-type
            ' filter here.
            If Trim(cboType.Text) = "Sample" Then
                StrCond = StrCond & " And OrderType = 'S'"
            ElseIf Trim(cboType.Text) = "Bulk" Then
                StrCond = StrCond & " And OrderType = 'B'"
            End If
            If CboDiv.SelectedIndex <> 0 Then
                StrCond &= " And Gender = '" & Microsoft.VisualBasic.Left(CboDiv.Text, 1) & "'"
            End If
            RetVal = ClsTrans.GeneralDistinctHelpMulti("Style", "Style", "styleview", StrCond, StrDefText)
            If RetVal.Ret = True Then
                txtStyle.Text = RetVal.RetVal(0)
                ' Text keeps a plain comma list for display; Tag keeps the quoted SQL list that
                ' the IPO and garment lookups put into their IN clauses.
                txtStyle.Tag = "'" & Replace(RetVal.RetVal(0), "'", "''") & "'"
                For I As Integer = 1 To UBound(RetVal.RetVal)
                    txtStyle.Text = txtStyle.Text & "," & RetVal.RetVal(I)
                    txtStyle.Tag = txtStyle.Tag & ",'" & Replace(RetVal.RetVal(I), "'", "''") & "'"
                Next


            End If
        ElseIf UCase(HelpId) = "TYPE" Then
            Dim ClsType As New clsGblSearch
            Dim PC As clsGblSearch.ItemType

            ' Fabric modes pass the code W; trim modes pass a single string spanning T and P.
            If LCase(Me.Tag) = "ordfabstatus" Or LCase(Me.Tag) = "fabricissstatus" Then
                PC = ClsType.ItemTypeMaster(Trim(StrDefText), True, "W", True)
            ElseIf LCase(Me.Tag) = "ordtrimstatus" Or LCase(Me.Tag) = "trimissstatus" Then
                PC = ClsType.ItemTypeMaster(Trim(StrDefText), True, "T', 'P", True)
            End If

            If PC.Ret = True Then
                txtType.Text = Trim(PC.ItemType)
                txtType.Tag = Val(PC.TypeId)
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' A label click opens the lookup with empty search text.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Help("company")
    End Sub
    Private Sub txtCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        ' Enter searches only while no id is held, so Enter on a chosen company does not reopen
        ' the dialog; F2 opens it unfiltered, and Backspace drops the id so the next Enter
        ' searches again with the edited text.
        If e.KeyCode = Keys.Enter And Val(txtCompany.Tag) = 0 Then
            Help("company", Trim(txtCompany.Text))
        ElseIf e.KeyCode = Keys.F2 Then
            Help("company")
        ElseIf e.KeyCode = Keys.Back Then
            txtCompany.Tag = 0
        End If
    End Sub
    Private Sub txtCompany_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCompany.KeyPress
        ' KeyPress runs before the typed character is added, so an empty box at that moment resets
        ' the id.
        If txtCompany.Text.Length = 0 Then txtCompany.Tag = 0
    End Sub
    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        ' Unlike the company label, the buyer label passes the current text as search text.
        Help("buyer", Trim(txtBuyer.Text))
    End Sub
    Private Sub txtBuyer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter And Val(txtBuyer.Tag) = 0 Then
            Help("buyer", Trim(txtBuyer.Text))
        ElseIf e.KeyCode = Keys.F2 Then
            Help("buyer")
        ElseIf e.KeyCode = Keys.Back Then
            txtBuyer.Tag = 0
        End If
    End Sub
    Private Sub txtBuyer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuyer.KeyPress
        If txtBuyer.Text.Length = 0 Then txtBuyer.Tag = 0
    End Sub
    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Help("season", Trim(txtSeason.Text))
    End Sub
    Private Sub txtSeason_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.Enter And Val(txtSeason.Tag) = 0 Then
            Help("season", Trim(txtSeason.Text))
        ElseIf e.KeyCode = Keys.F2 Then
            Help("season")
        ElseIf e.KeyCode = Keys.Back Then
            txtSeason.Tag = 0
        End If
    End Sub
    ''' <summary>
    ''' Season has no KeyPress reset, so its id is cleared only by Backspace.
    ''' </summary>
    Private Sub txtSeason_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSeason.KeyPress
    End Sub
    Private Sub lblGarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Help("garment")
    End Sub
    Private Sub txtGarment_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyDown
        If e.KeyCode = Keys.Enter And Val(txtGarment.Tag) = 0 Then
            Help("garment", Trim(txtGarment.Text))
        ElseIf e.KeyCode = Keys.F2 Then
            Help("garment")
        ElseIf e.KeyCode = Keys.Back Then
            txtGarment.Tag = 0
        End If
    End Sub
    Private Sub txtGarment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGarment.KeyPress
        If txtGarment.Text.Length = 0 Then txtGarment.Tag = 0
    End Sub
    Private Sub lblIPONO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIPONO.Click
        Help("ipo")
    End Sub
    Private Sub txtIPONO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIPONO.KeyDown
        ' The IPO lookup opens on Enter or F2 even when IPOs are already chosen; Backspace clears
        ' both Text and Tag, since they hold whole joined lists.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Help("ipo", Trim(txtIPONO.Text))
        ElseIf e.KeyCode = Keys.Back Then
            txtIPONO.Tag = ""
            txtIPONO.Text = ""
        End If
    End Sub
    Private Sub txtIPONO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIPONO.KeyPress
        If txtIPONO.Text.Length = 0 Then txtIPONO.Tag = ""
    End Sub
    Private Sub lblStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStyle1.Click
        Help("style")
    End Sub
    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSty.KeyDown
        ' Style keeps a string list in Tag, so an empty Tag, not zero, means no style chosen.
        If e.KeyCode = Keys.Enter And Trim(txtStyle.Tag) = "" Then
            Help("style", Trim(txtStyle.Text))
        ElseIf e.KeyCode = Keys.F2 Then
            Help("style")
        ElseIf e.KeyCode = Keys.Back Then
            txtStyle.Tag = ""
        End If
    End Sub
    Private Sub txtStyle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSty.KeyPress
        If txtStyle.Text.Length = 0 Then txtStyle.Tag = ""
    End Sub
    Private Sub butShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShow.Click
        ' Any exception from a report routine is shown in a message box captioned with the form's
        ' title.
        Try
            'Check form tag property values
            Select Case LCase(Trim(Me.Tag))
                Case "ordfabstatus"
                    FabricStatusReport()
                Case "ordtrimstatus"
                    TrimStatusReport()
                Case "trimissstatus"
                    TrimIssuReport()
                Case "fabricissstatus"
                    FabricIssuReport()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the filter, loads trim rows, asks the user to confirm the row count, loads PO rows
    ''' with the same filter and renders both into one report.
    ''' </summary>
    Private Function TrimStatusReport()
        Dim Ds As New DataSet
        Dim Ds1 As New System.Data.DataSet
        Dim RepStr As String
        Dim Cond As String
        Cond = GetCondition(" O.")

        ' Pending alone keeps Ordered = 0 and ordered alone keeps Ordered > 0; both or neither
        ' checked adds no ordered filter.
        If chkPending.CheckState = CheckState.Checked And chkOrdered.CheckState = CheckState.Unchecked Then
            Cond = Cond & " and  Ordered = 0 "
        ElseIf chkPending.CheckState = CheckState.Unchecked And chkOrdered.CheckState = CheckState.Checked Then
            Cond = Cond & " and  Ordered > 0 "
        End If
        ' Pending issue keeps only rows whose estimate is larger than the quantity issued.
        If chpendingissue.Checked = True Then
            Cond &= " and  (Estimate-issued) > 0 "
        End If

        Ds = GetTrimDataSet(Cond)

        'Check for the record count
        If Ds.Tables.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Text)
            Exit Function
        ElseIf Ds.Tables.Contains("Error") Then
            MsgBox(Ds.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Information, Text)
            Exit Function
        Else
            'Check conirm for the number of record return
            Dim iRowCount As Integer = Ds.Tables(0).Rows.Count()
            ' The user can stop here after seeing how many rows came back, before the PO query
            ' runs.
            If MsgBox(iRowCount.ToString() + " records returned.Do you want to proceed ?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
                Exit Function
            End If

            'Collect PO against items
            Ds1 = GetTrimPoDs(Cond)
            RepStr = TrimReport(Ds, Ds1)
            ShowReport(RepStr)
        End If
    End Function
End Class
