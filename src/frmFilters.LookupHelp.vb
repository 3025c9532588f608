' Lookup pickers and report launch for a filter form. A label click, or F2/Enter in a text box,
' passes a key to Help. Help builds a condition string from the ids already held in the other
' boxes' Tag properties and opens a clsGblSearch lookup. It writes the chosen name into Text and
' the id, or a quoted list, into Tag, then moves focus on. Tags are the shared state: later
' lookups narrow by Company, Buyer, Season and Garment picks. butShow dispatches on the form's Tag
' to a report routine, which fetches a DataSet, checks for errors or no rows, renders HTML and
' shows it.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.Office.Interop.Excel
Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on HelpId to one lookup. StrDefText is read only by the Style case, as its
    ''' starting search text. If the user cancels (Ret False), the form is left unchanged.
    ''' </summary>
    Private Sub Help(ByVal HelpId As String, Optional ByVal StrDefText As String = "")
        ' This one search object serves every case except Buyer and BuyerGroup, which create their
        ' own.
        Dim Help As New clsGblSearch
        Select Case HelpId
            Case "Company"
                Dim Retval As clsGblSearch.CompanyType = Nothing
                ' The wait cursor covers only the company search and is restored before the result
                ' is read, so a cancel never leaves it set.
                Me.Cursor = Cursors.WaitCursor
                Retval = Help.CompanyHelp(txtCompany.Text)
                Me.Cursor = Cursors.Default
                If Retval.Ret = True Then
                    txtCompany.Text = Trim(Retval.Company)
                    ' Val turns a missing or non-numeric id into 0, and every other case treats a
                    ' Tag of 0 as no filter because it tests Val(...) > 0.
                    txtCompany.Tag = Val(Retval.CompanyId)
                    If txtBuyer.Enabled = True Then
                        txtBuyer.Focus()
                    End If
                Else
                    Exit Sub
                End If
            Case "Buyer"
                Dim Retval As clsGblSearch.BuyerType
                Dim BuyerSearch As New clsGblSearch
                ' The buyer list is limited by the group id in txtBGroup.Tag. With no group
                ' picked, Val gives 0, the same value the BuyerGroup case passes to list without a
                ' group limit.
                Retval = BuyerSearch.BuyerHelp(Trim(txtBuyer.Text), False, Val(txtBGroup.Tag))
                If Retval.Ret = False Then Exit Sub
                txtBuyer.Text = Retval.Buyer
                txtBuyer.Tag = Retval.BuyerId
                txtSeason.Focus()
            Case "BuyerGroup"
                Dim RetBuyer As clsGblSearch.BuyerType
                Dim BuyerHelp As New clsGblSearch
                ' A group is itself a buyer record, looked up with group id 0 and stored in
                ' txtBGroup. Its id then limits the Buyer lookup.
                RetBuyer = BuyerHelp.BuyerHelp(Trim(txtBGroup.Text), False, 0)
                If RetBuyer.Ret = False Then Exit Sub
                txtBGroup.Text = RetBuyer.Buyer
                txtBGroup.Tag = RetBuyer.BuyerId
                txtBuyer.Focus()
            Case "IPO"
                Dim Cond As String
                Dim RetVal As clsGblSearch.IPONOMulti
                Dim IpoSearch As New clsGblSearch
                ' The always-true seed lets each fragment start with " and ". Example: Company Tag
                ' 5, Buyer Tag 12, type Bulk, no cancel radio checked gives " and 1=1 and
                ' CompanyId=5 and BuyerId=12 and OrderType= 'B'" plus any Closed or date parts.
                Cond = " and 1=1"
                If Val(txtCompany.Tag) > 0 Then
                    Cond = Cond & " and CompanyId=" & Val(txtCompany.Tag)

                End If
                If Val(txtBuyer.Tag) > 0 Then
                    Cond = Cond & " and BuyerId=" & Val(txtBuyer.Tag)
                End If
                If Val(txtSeason.Tag) > 0 Then
                    Cond = Cond & " and SeasonId=" & Val(txtSeason.Tag)
                End If
                If Val(txtGarment.Tag) > 0 Then
                    Cond = Cond & " and GarmentId=" & Val(txtGarment.Tag)
                End If

                If Val(txtCountry.Tag) > 0 Then
                    Cond = Cond & " and CountryId=" & Val(txtCountry.Tag)
                End If
                ' The test reads Text, but the list comes from Tag, which the Style case fills
                ' with quoted values. For example, 'A1','B2' becomes " and Style in ('A1','B2')".
                If Trim(txtStyle.Text).Length > 0 Then
                    Cond = Cond & " and Style in (" & UCase(Trim(txtStyle.Tag)) & ")"
                End If
                ' Any type other than Bulk, including an empty combo, filters for 'S' orders.
                If cboType.Text = "Bulk" Then
                    Cond = Cond & " and OrderType= 'B'"
                Else
                    Cond = Cond & " and OrderType= 'S'"
                End If
                ' With neither radio checked, no Cancelled filter is added, so both states are
                ' listed. The Closed radios below behave the same way.
                If rdoCancelY.Checked = True Then
                    Cond = Cond & " and Cancelled = 'Y'"
                ElseIf rdoCancelN.Checked = True Then
                    Cond = Cond & " and Cancelled = 'N'"
                End If

                If rbtnClosedYes.Checked = True Then
                    Cond = Cond & " and Closed = 'Y'"
                ElseIf rbtnClosedNo.Checked = True Then
                    Cond = Cond & " and Closed = 'N'"
                End If
                ' The ship-date range applies only to POR and SOR with the checkbox ticked. Dates
                ' go as yyyyMMdd text, which convert style 112 reads back, so local date formats
                ' do not matter.
                If (Me.Tag = "POR" Or Me.Tag = "SOR") And chkDateFilter.Checked = True Then
                    Cond = Cond & "  and ShipDt " & " between convert(datetime,'" & dtShipFrom.Value.ToString("yyyyMMdd") & "',112) " & "  and convert(datetime,'" & dtShipTo.Value.ToString("yyyyMMdd") & "',112)"
                End If
                If Me.Tag = "OrdFabStatus" Then
                    Cond = Cond & " and FabSpec = 'Y' "
                ElseIf Me.Tag = "OrdTrimStatus" Then
                    Cond = Cond & " and TrimSpec = 'Y'"
                End If
                ' SOR and ASOR keep only shipped orders. ASOR names the column with the O. prefix.
                If Me.Tag = "SOR" Then
                    Cond = Cond & " And ShipQty > 0 "
                ElseIf Me.Tag = "ASOR" Then
                    Cond = Cond & " And O.ShipQty > 0 "
                End If
                ' Multi-select order lookup. On success it returns parallel arrays: order numbers
                ' plus the company and buyer of each.
                RetVal = IpoSearch.IPOHelpMulti("", Cond, True, False, False)
                If RetVal.Ret = False Then Exit Sub

                ' UBound 0 means exactly one order was chosen. Only then are company and buyer
                ' copied from it, since several orders may belong to different ones.
                If UBound(RetVal.Ipono) = 0 Then
                    txtCompany.Text = Trim(RetVal.Company(0))
                    txtCompany.Tag = Val(RetVal.CompanyID(0))
                    txtBuyer.Text = Trim(RetVal.Buyer(0))
                    txtBuyer.Tag = Val(RetVal.BuyerID(0))
                End If
                ' Text gets a plain comma list and Tag a quoted one, for use inside an in (...)
                ' clause. Picking 101 and 102 gives Text "101,102" and Tag "'101','102'".
                txtIPONO.Text = Val(RetVal.Ipono(0))
                txtIPONO.Tag = "'" & Trim(RetVal.Ipono(0)) & "'"

                For i As Integer = 1 To UBound(RetVal.Ipono)
                    txtIPONO.Text = txtIPONO.Text & "," & Trim(RetVal.Ipono(i))
                    txtIPONO.Tag = txtIPONO.Tag & "," & "'" & Trim(RetVal.Ipono(i)) & "'"
                Next

            Case "Garment"
                Dim Retval As clsGblSearch.GeneralDistinctHlp
                ' ReDim 2 allows indexes 0 to 2. Index 0 is the display column and index 1 the id
                ' column; the lookup returns them as RetVal and RetValID.
                ReDim StrFldName(2)
                ReDim StrFldCap(2)
                StrFldName(0) = "Garment"
                StrFldName(1) = "GarmentId"
                StrFldCap(0) = "Garment"
                StrFldCap(1) = "GarmentId"
                Dim StrCustom As String
                ' The len(...)>0 seed skips blank names and lets each added filter begin with
                ' "and".
                StrCustom = "len(Garment)>0"
                If Val(txtCompany.Tag) > 0 Then
                    StrCustom = StrCustom & " and CompanyId=" & Val(txtCompany.Tag)
                End If
                If Val(txtBuyer.Tag) > 0 Then
                    StrCustom = StrCustom & " and BuyerId=" & Val(txtBuyer.Tag)

                End If
                If Val(txtSeason.Tag) > 0 Then
                    StrCustom = StrCustom & " and SeasonId=" & Val(txtSeason.Tag)
                End If
                ' Distinct garments from QryBookedOrders, limited by the company, buyer and season
                ' already chosen. The current text is the starting search.
                Retval = Help.GeneralDistinctHelpID("Garment", "Garment,GarmentId", StrFldName, StrFldCap, "QryBookedOrders", StrCustom, Trim(txtGarment.Text))
                If Retval.Ret = True Then
                    txtGarment.Text = Retval.RetVal
                    txtGarment.Tag = Retval.RetValID
                    If txtCountry.Enabled = True Then
                        txtCountry.Focus()
                    End If
                End If
                Retval = Nothing
            ' Country is narrowed by the same picks as Garment, plus the chosen garment.
            Case "Country"
                Dim Retval As clsGblSearch.GeneralDistinctHlp
                ReDim StrFldName(2)
                ReDim StrFldCap(2)
                StrFldName(0) = "Country"
                StrFldName(1) = "CountryId"
                StrFldCap(0) = "Country"
                StrFldCap(1) = "CountryId"
                Dim StrCustom As String
                StrCustom = "len(Country)>0"
                If Val(txtCompany.Tag) > 0 Then
                    StrCustom = StrCustom & "and CompanyId=" & Val(txtCompany.Tag)
                End If
                If Val(txtBuyer.Tag) > 0 Then
                    StrCustom = StrCustom & " and BuyerId=" & Val(txtBuyer.Tag)

                End If
                If Val(txtSeason.Tag) > 0 Then
                    StrCustom = StrCustom & " and SeasonId=" & Val(txtSeason.Tag)
                End If
                If Val(txtGarment.Tag) > 0 Then
                    StrCustom = StrCustom & " and GarmentId=" & Val(txtGarment.Tag)
                End If
                Retval = Help.GeneralDistinctHelpID("Country", "Country,CountryId", StrFldName, StrFldCap, "QryBookedOrders", StrCustom, Trim(txtCountry.Text))
                If Retval.Ret = True Then
                    txtCountry.Text = Retval.RetVal
                    txtCountry.Tag = Retval.RetValID
                    If txtCurrency.Enabled = True Then
                        txtCurrency.Focus()
                    End If
                End If
                Retval = Nothing

            ' Currency uses the id-less lookup, so only Text is set. No currency id is stored in
            ' Tag.
            Case "Currency"
                Dim Retval As clsGblSearch.GeneralDistinctHlp
                Dim StrCustom As String
                StrCustom = "len(Curr)>0"
                If Val(txtCompany.Tag) > 0 Then
                    StrCustom = StrCustom & "and CompanyId=" & Val(txtCompany.Tag)
                End If
                If Val(txtBuyer.Tag) > 0 Then
                    StrCustom = StrCustom & " and BuyerId=" & Val(txtBuyer.Tag)

                End If
                If Val(txtSeason.Tag) > 0 Then
                    StrCustom = StrCustom & " and SeasonId=" & Val(txtSeason.Tag)
                End If
                If Val(txtGarment.Tag) > 0 Then
                    StrCustom = StrCustom & " and GarmentId=" & Val(txtGarment.Tag)
                End If
                If Val(txtCountry.Tag) > 0 Then
                    StrCustom = StrCustom & " and CountryId=" & Val(txtCountry.Tag)
                End If
                ' The currency column is Curr; "Currency" is the heading passed for it.
                Retval = Help.GeneralDistinctHelp("Curr", "Currency", "QryBookedOrders", StrCustom, Trim(txtCurrency.Text))
                If Retval.Ret = True Then
                    txtCurrency.Text = Retval.RetVal
                    If txtIPONO.Enabled = True Then
                        txtIPONO.Focus()
                    End If
                End If
                Retval = Nothing
            ' Season is narrowed only by company and buyer. Focus then moves to Garment, the next
            ' level down.
            Case "Season"
                Dim Retval As clsGblSearch.GeneralDistinctHlp
                ReDim StrFldName(2)
                ReDim StrFldCap(2)
                StrFldName(0) = "Season"
                StrFldName(1) = "SeasonId"
                StrFldCap(0) = "Season"
                StrFldCap(1) = "Seasonid"
                Dim StrCustom As String
                StrCustom = "len(Season)>0"
                If Val(txtCompany.Tag) > 0 Then
                    StrCustom = StrCustom & "and CompanyId=" & Val(txtCompany.Tag)
                End If
                If Val(txtBuyer.Tag) > 0 Then
                    StrCustom = StrCustom & " and BuyerId=" & Val(txtBuyer.Tag)

                End If

                Retval = Help.GeneralDistinctHelpID("Season", "Season,SeasonId", StrFldName, StrFldCap, "QryBookedOrders", StrCustom, Trim(txtSeason.Text))
                If Retval.Ret = True Then
                    txtSeason.Text = Retval.RetVal
                    txtSeason.Tag = Retval.RetValID
                    If txtGarment.Enabled = True Then
                        txtGarment.Focus()
                    End If

                End If
                Retval = Nothing
            ' Style is a multi-select over styleview. Unlike the IPO case, an order-type filter is
            ' added only for exactly Sample or Bulk; any other combo text lists both.
            Case "Style"
                Dim RetVal As clsGblSearch.GeneralDistinctHlpMulti
                Dim StrCustom As String
                StrCustom = "len(Style)>0"
                If Val(txtCompany.Tag) > 0 Then
                    StrCustom = StrCustom & "and CompanyId=" & Val(txtCompany.Tag)
                End If
                If Val(txtBuyer.Tag) > 0 Then
                    StrCustom = StrCustom & " and BuyerId=" & Val(txtBuyer.Tag)

                End If
                If Val(txtSeason.Tag) > 0 Then
                    StrCustom = StrCustom & " and SeasonId=" & Val(txtSeason.Tag)
                End If
                If Trim(cboType.Text) = "Sample" Then
                    StrCustom = StrCustom & " And OrderType = 'S'"
                ElseIf Trim(cboType.Text) = "Bulk" Then
                    StrCustom = StrCustom & " And OrderType = 'B'"
                End If
                RetVal = Help.GeneralDistinctHelpMulti("Style", "Style", "styleview", StrCustom, StrDefText)
                If RetVal.Ret = True Then
                    ' Builds the unquoted Text list and the quoted Tag list in step. The IPO case
                    ' reads the Tag list in its Style in (...) filter.
                    txtStyle.Text = RetVal.RetVal(0)
                    txtStyle.Tag = "'" & RetVal.RetVal(0) & "'"
                    For i As Integer = 1 To UBound(RetVal.RetVal)
                        txtStyle.Text = txtStyle.Text & "," & RetVal.RetVal(i)
                        txtStyle.Tag = txtStyle.Tag & ",'" & RetVal.RetVal(i) & "'"
                    Next i
                End If
                RetVal = Nothing
            Case "Rate"
                Dim RetVal As clsGblSearch.Costtype
                Dim Cond As String
                ' With no garment chosen, Val of the empty Tag makes this GarmentId=0.
                Cond = " and GarmentId=" & Val(txtGarment.Tag)
                RetVal = Help.CostingHelp("", Cond, False)
                If RetVal.Ret = False Then Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Label clicks open the same lookups as pressing F2 or Enter in the matching text box.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Call Help("Company")
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Call Help("Buyer")
    End Sub

    Private Sub lblCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCountry.Click
        Call Help("Country")
    End Sub

    Private Sub lblCurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCurrency.Click
        Call Help("Currency")
    End Sub

    Private Sub lblGarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Call Help("Garment")
    End Sub

    Private Sub lblIPONO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIPONO.Click
        Call Help("IPO")
    End Sub


    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Call Help("Season")
    End Sub

    Private Sub lblStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOrdNo.Click

    End Sub

    ''' <summary>
    ''' Enter opens the lookup instead of moving on. When a pick succeeds, the Help case itself
    ''' moves focus to the next field.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Help("Buyer")
        End If
    End Sub

    Private Sub txtCountry_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Help("Country")
        End If
    End Sub

    Private Sub txtCurrency_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrency.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Help("Currency")
        End If
    End Sub

    Private Sub txtGarment_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Help("Garment")
        End If
    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Help("Season")
        End If
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Help("Company")
        End If
    End Sub

    ''' <summary>
    ''' The form's Tag, trimmed and upper-cased, chooses the report. Any exception is shown with the
    ''' form caption rather than raised.
    ''' </summary>
    Private Sub butShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShow.Click
        Try
            Select Case UCase(Trim(CStr(Me.Tag)))
                Case "BOR", "BORC" 'Booked Order Report
                    ' For BOR and BORC, cmbStyle picks one of four layouts by index 0 to 3. Any
                    ' other index, including -1 with nothing selected, produces no report.
                    Select Case cmbStyle.SelectedIndex
                        Case 0
                            BookedOrderReportStyle()
                        Case 1
                            BookedOrderReport()
                        Case 2
                            BookedOrderReportSize()
                        Case 3
                            BookedOrderReportStyleOnly()
                    End Select

                Case "PPR" 'Projected Profit Report
                    ProjectedProfitReport()
                Case Else
                    ' Every other Tag goes to ReportCond with False.
                    ReportCond(False)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try
    End Sub

    ''' <summary>
    ''' GetCondition("O.") returns an array. Elements 0 and 1 go to the data query, and the whole
    ''' array goes on to the HTML builder along with the DataSet.
    ''' </summary>
    Private Function BookedOrderReportSize()
        Try
            Dim MainDs As New DataSet
            Dim Cond() As String
            Cond = GetCondition("O.")
            MainDs = GetBookedDSSize(Cond(0), Cond(1))

            ' A table named Error carries a failure message in the Message column of row 0. It is
            ' checked before the emptiness tests, so the real cause is shown.
            If MainDs.Tables.Contains("Error") = True Then
                MsgBox(MainDs.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
            ' There are two separate empty cases: no tables at all, or a first table with no rows.
            ' Either stops before rendering.
            If MainDs.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            If MainDs.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            Dim StrHTML As String
            ' The HTML is built in full from the DataSet and conditions, then handed to ShowRep.
            StrHTML = PrintHTMLSize(MainDs, Cond)
            ShowRep(StrHTML)
        Catch ex As Exception
            ' Any failure while fetching or rendering ends here with the exception text added, so
            ' the caller sees no error.
            MsgBox("Unable to prepare document." & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Function

End Class
