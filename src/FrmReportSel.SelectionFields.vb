' Fills, clears and prices the selection fields of a report form. Each lookup box shows a name in
' Text and keeps the chosen ID in Tag. The help routines build a SQL filter fragment from the IDs
' already chosen, so picking company, buyer, season or garment first narrows the order list. A
' non-zero order Tag blocks any further order lookup until the IPO box or the whole form is
' cleared. Editing the detail grid rewrites tbftp, whose TextChanged runs the costing chain in
' tbOvrhd_TextChanged.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Public Class FrmReportSel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps only the first ten characters, which drops any time part. It then rebuilds the value
    ''' as year/month/day with the month and day zero-padded to two digits. The function returns a
    ''' Date, so the padded string only shapes the text that gets converted on return.
    ''' </summary>
    Private Function ReturnDate(ByVal inputDate) As Date
        If Len(inputDate) > 10 Then inputDate = Strings.Left(inputDate, 10)
        ReturnDate = Year(inputDate) & "/" & IIf(Month(inputDate) < 10, "0" & Month(inputDate), Month(inputDate)) & "/" & IIf(Day(inputDate) < 10, "0" & Day(inputDate), Day(inputDate))
    End Function

    Private Function BuyerApprovalHelp()
        ' Once an order is chosen its Tag is non-zero, and the lookup is skipped until the Tag is
        ' cleared.
        If Val(TxtOrderNo.Tag) <> 0 Then Exit Function

        Dim Search As New clsGblSearch, WhereClause As String, RetParam As New clsGblSearch.IPONO
        WhereClause = ""
        ' The Q and H prefixes refer to tables inside the query that CriticalIPOHelp runs. Each ID
        ' filter is added only when its Tag reads as non-zero, and an empty Tag counts as zero.
        If Val(txtCompany.Tag) <> 0 Then WhereClause = " And Q.CompanyID=" & Val(txtCompany.Tag)
        If Val(txtBuyerName.Tag) <> 0 Then WhereClause = WhereClause & " And Q.BuyerID=" & Val(txtBuyerName.Tag)
        ' Exactly one Completed filter is always added, so the list shows either completed or open
        ' entries, never both.
        If ChkClose.Checked Then
            WhereClause = WhereClause & " And H.Completed = 'Y'"
        Else
            WhereClause = WhereClause & " And H.Completed = 'N'"
        End If
        RetParam = Search.CriticalIPOHelp(Trim(TxtIpono.Text), WhereClause, False, False, False)

        ' On a pick, every related box is filled with its display text and its ID. This locks the
        ' order box and sets the filters used by later lookups.
        If RetParam.Ret = True Then
            TxtIpono.Text = Val(RetParam.Ipono)
            txtCompany.Text = Trim(RetParam.Company)
            txtCompany.Tag = Trim(RetParam.CompanyID)
            TxtOrderNo.Text = Trim(RetParam.OrderNo)
            TxtOrderNo.Tag = Val(RetParam.Orderid)
            TxtGarment.Text = Trim(RetParam.Garment)
            TxtGarment.Tag = Val(RetParam.GarmentId)
            TxtArtNo.Text = Trim(RetParam.Article)
            TxtStyle.Text = Trim(RetParam.Style)
            txtBuyerName.Text = Trim(RetParam.Buyer)
            txtBuyerName.Tag = Val(RetParam.BuyerID)
            TxtArtNo.Tag = Trim(RetParam.GarmentType)
            TxtSeason.Text = Trim(RetParam.Season)
            TxtSeason.Tag = Trim(RetParam.SeasonID)
        End If
    End Function

    ''' <summary>
    ''' Order lookup whose filter depends on Me.Tag. For example, Tag "CE" with company 3 and the
    ''' closed box unchecked builds " And CompanyID=3 And (FabSpec = 'Y'  or Trimspec  = 'Y') And
    ''' CostNo &gt; 0  and Closed='N'".
    ''' </summary>
    Private Sub OrderIdHelp()
        '******************************************************************************
        'Help for Order Id Details
        '******************************************************************************

        If Tag = "ProdPlan" Or Tag = "ProdPlanStatus" Then
            ProdPlan()
            Exit Sub
        End If
        If Val(TxtOrderNo.Tag) <> 0 Then Exit Sub
        Dim Search As New clsGblSearch, WhereClause As String, RetParam As New clsGblSearch.IPONO
        WhereClause = ""
        If Val(txtCompany.Tag) <> 0 Then WhereClause = " And CompanyID=" & Val(txtCompany.Tag)
        If Val(txtBuyerName.Tag) <> 0 Then WhereClause = WhereClause & " And BuyerID=" & Val(txtBuyerName.Tag)
        If Val(TxtSeason.Tag) <> 0 Then WhereClause = WhereClause & " And SeasonID=" & Val(TxtSeason.Tag)
        If Val(TxtGarment.Tag) <> 0 Then WhereClause = WhereClause & " And GarmentID=" & Val(TxtGarment.Tag)
        ' OC and ORDCON modes skip the spec filter. Every other mode only lists orders flagged for
        ' fabric or trim spec.
        If Me.Tag = "OC" Or Me.Tag = "ORDCON" Then
        Else
            WhereClause = WhereClause & " And (FabSpec = 'Y'  or Trimspec  = 'Y')"
        End If
        If Me.Tag = "CE" Then WhereClause = WhereClause & " And CostNo > 0 "
        If Me.Tag = "PP" Then WhereClause = WhereClause & " And (PurPlanF = 'Y' Or PurPlanT = 'Y')"
        If ChkClose.Checked Then
            WhereClause = WhereClause & " and Closed='Y'"
        Else
            WhereClause = WhereClause & " and Closed='N'"
        End If
        If Me.Tag = "OrdRecon" Then WhereClause = WhereClause & " and ORRFlag='Y'"
        ' BuyerApproval uses CriticalIPOHelp, where the column names carry no table prefix, unlike
        ' the filter built in BuyerApprovalHelp.
        If Me.Tag = "BuyerApproval" Then
            RetParam = Search.CriticalIPOHelp(Trim(TxtIpono.Text), WhereClause, True, True, False)
        Else
            RetParam = Search.IPOHelp(Trim(TxtIpono.Text), WhereClause, True, True, False, 1)
        End If
        If RetParam.Ret = True Then
            TxtIpono.Text = Val(RetParam.Ipono)
            txtCompany.Text = Trim(RetParam.Company)
            txtCompany.Tag = Trim(RetParam.CompanyID)
            TxtOrderNo.Text = Trim(RetParam.OrderNo)
            TxtOrderNo.Tag = Val(RetParam.Orderid)
            TxtGarment.Text = Trim(RetParam.Garment)
            TxtGarment.Tag = Val(RetParam.GarmentId)
            TxtArtNo.Text = Trim(RetParam.Article)
            TxtStyle.Text = Trim(RetParam.Style)
            txtBuyerName.Text = Trim(RetParam.Buyer)
            txtBuyerName.Tag = Val(RetParam.BuyerID)
            TxtArtNo.Tag = Trim(RetParam.GarmentType)
            TxtSeason.Text = Trim(RetParam.Season)
            TxtSeason.Tag = Trim(RetParam.SeasonID)
            ' In CE mode, the pre- and post-costing data is loaded right after the order is filled
            ' in.
            If Me.Tag = "CE" Then GetPreVsPostData()
        End If
    End Sub

    ''' <summary>
    ''' Shipment lookup that filters on company, buyer, season and garment only. On a pick it fills
    ''' the IPO, order and style boxes plus txtNewCompany, and leaves company, buyer and the other
    ''' boxes untouched.
    ''' </summary>
    Public Sub ShipIPOHelp()
        If Val(TxtOrderNo.Tag) <> 0 Then Exit Sub
        Dim Search As New clsGblSearch, WhereClause As String, RetParam As New clsGblSearch.ShipIpoNoType()
        WhereClause = ""
        If Val(txtCompany.Tag) <> 0 Then WhereClause = " And CompanyID=" & Val(txtCompany.Tag)
        If Val(txtBuyerName.Tag) <> 0 Then WhereClause = WhereClause & " And BuyerID=" & Val(txtBuyerName.Tag)
        If Val(TxtSeason.Tag) <> 0 Then WhereClause = WhereClause & " And SeasonID=" & Val(TxtSeason.Tag)
        If Val(TxtGarment.Tag) <> 0 Then WhereClause = WhereClause & " And GarmentID=" & Val(TxtGarment.Tag)
        RetParam = Search.ShipIpoHelp(Trim(TxtIpono.Text), WhereClause)

        If RetParam.Ret = True Then
            TxtIpono.Text = Val(RetParam.IpoNo)
            txtNewCompany.Text = Trim(RetParam.color)
            TxtOrderNo.Text = Trim(RetParam.OrderNo)
            TxtOrderNo.Tag = Val(RetParam.OrderId)
            TxtStyle.Text = Trim(RetParam.Style)
        End If
    End Sub

    Private Sub lilblGarment_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblGarment.LinkClicked
        GarmentHelp()
    End Sub
    Private Sub GarmentHelp()
        '******************************************************************************
        'Help for Garment Master
        '******************************************************************************
        Dim Search As New clsGblSearch, RetParam As New clsGblSearch.GarmentType()
        ' The search starts from whatever text is typed in the garment box.
        RetParam = Search.GarmentMaster(Trim(TxtGarment.Text), False, "", "")
        If RetParam.Ret = True Then
            TxtGarment.Text = Trim(RetParam.Garment)
            TxtGarment.Tag = Val(RetParam.GarmentId)
            ' Focus moves on only when the next box is enabled. Calling Focus on a disabled
            ' control does not move focus.
            If TxtSeason.Enabled Then TxtSeason.Focus()
        End If
    End Sub
    Private Sub lilblSeason_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblSeason.LinkClicked
        Season()
    End Sub
    Private Sub Season()
        Dim Search As New clsGblSearch, RetParam As New clsGblSearch.SeasonType
        RetParam = Search.SeasonMaster(Trim(TxtSeason.Text))
        If RetParam.Ret = True Then
            TxtSeason.Text = Trim(RetParam.Season)
            TxtSeason.Tag = Val(RetParam.SeasonId)
            ' After a season is picked, focus moves to the IPO box when that box is enabled.
            If TxtIpono.Enabled Then TxtIpono.Focus()
            RetParam = Nothing
        End If
    End Sub
    Private Sub txtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        ' Each lookup box is shaded with intHlpColor while focused and goes back to white when it
        ' loses focus.
        txtCompany.BackColor = intHlpColor
    End Sub
    Private Sub txtCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        txtCompany.BackColor = Color.White
    End Sub
    Private Sub TxtGarment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGarment.GotFocus
        TxtGarment.BackColor = intHlpColor
    End Sub
    Private Sub TxtGarment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGarment.LostFocus
        TxtGarment.BackColor = Color.White
    End Sub
    Private Sub TxtIpono_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIpono.GotFocus
        TxtIpono.BackColor = intHlpColor
    End Sub
    Private Sub TxtIpono_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIpono.LostFocus
        TxtIpono.BackColor = Color.White
    End Sub
    Private Sub TxtOrderNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOrderNo.LostFocus
        TxtOrderNo.BackColor = Color.White
    End Sub
    Private Sub TxtOrderNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOrderNo.GotFocus
        TxtOrderNo.BackColor = intHlpColor
    End Sub
    Private Sub TxtSeason_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSeason.GotFocus
        TxtSeason.BackColor = intHlpColor
    End Sub
    Private Sub TxtSeason_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSeason.LostFocus
        TxtSeason.BackColor = Color.White
    End Sub
    Private Sub TxtStyle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStyle.LostFocus
        ' In BuyerApproval mode the style box keeps whatever color it already has.
        If Me.Tag <> "BuyerApproval" Then TxtStyle.BackColor = Color.White
    End Sub
    Private Sub TxtStyle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStyle.GotFocus
        If Me.Tag <> "BuyerApproval" Then TxtStyle.BackColor = intHlpColor
    End Sub
    Private Sub txtBuyerName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyerName.GotFocus
        txtBuyerName.BackColor = intHlpColor
    End Sub
    Private Sub txtBuyerName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyerName.LostFocus
        txtBuyerName.BackColor = Color.White
    End Sub
    Private Sub txtBuyerName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyerName.KeyDown
        ' F2 or Enter opens the help only while no buyer is chosen. The box must be emptied first,
        ' which resets its Tag through TextChanged, before another buyer can be looked up.
        If Val(txtBuyerName.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) Then BuyerHelp()
    End Sub
    Private Sub txtBuyerName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyerName.TextChanged
        ' A blank or whitespace-only box counts as no selection, so its Tag is reset and the ID
        ' filter is dropped from later lookups.
        If Trim(txtBuyerName.Text) = "" Then
            txtBuyerName.Text = ""
            txtBuyerName.Tag = ""
        End If
    End Sub
    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        ' The company help follows the same rule: it opens only while the company Tag reads as
        ' zero.
        If Val(txtCompany.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) Then CompanyHelp()
    End Sub
    Private Sub txtCompany_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub
    Private Sub TxtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyDown
        If Val(TxtGarment.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) Then GarmentHelp()
    End Sub
    Private Sub TxtGarment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGarment.KeyUp
        ' The garment box is checked on KeyUp rather than TextChanged, so only typing clears its
        ' Tag, while code that sets the text does not.
        If Trim(TxtGarment.Text) = "" Then
            TxtGarment.Text = ""
            TxtGarment.Tag = ""
        End If
    End Sub
    Private Sub TxtIpono_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtIpono.KeyUp
        ' Clearing the IPO box resets the order, style and article boxes, which re-enables the
        ' order lookup. The company, buyer, season and garment filters are kept.
        If Trim(TxtIpono.Text) = "" Then
            TxtIpono.Tag = ""
            TxtOrderNo.Text = ""
            TxtOrderNo.Tag = ""
            TxtStyle.Text = ""
            TxtStyle.Tag = ""
            TxtArtNo.Text = ""
            TxtArtNo.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Walks the child controls depth-first. Each TextBox or RichTextBox is blanked and its Tag set
    ''' to 0, which Val reads the same as the empty Tag used elsewhere.
    ''' </summary>
    Private Sub RecursivelyClearText(ByVal control As Control)
        For X As Integer = 0 To control.Controls.Count - 1
            If (control.Controls(X).GetType() Is GetType(TextBox)) Or (control.Controls(X).GetType() Is GetType(RichTextBox)) Then
                control.Controls(X).Text = ""
                control.Controls(X).Tag = 0
            End If
            If control.Controls.Count > 0 Then
                Call RecursivelyClearText(control.Controls(X))
            End If
        Next
    End Sub
    ''' <summary>
    ''' The spread grid acts on its current cell, so Row and Col are set before each write. Rows and
    ''' columns are numbered from 1.
    ''' </summary>
    Public Sub ClearGrid(ByVal GRID As AxFPSpreadADO.AxfpSpread)
        With GRID
            For intRow As Integer = 1 To GRID.MaxRows
                .Row = intRow
                For intCol As Integer = 1 To GRID.MaxCols
                    .Col = intCol
                    .Text = ""
                    .CellTag = 0
                Next
            Next
        End With
    End Sub
    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        '*******************************************************************************
        'Clear
        '*******************************************************************************
        Clear()
        ' The costing panel and its grid are cleared only while the panel is shown.
        If pnlPost.Visible Then
            RecursivelyClearText(pnlPost)
            ClearGrid(grddtl)
        End If
        ' CT mode also resets the new-buyer and new-company boxes used for a change.
        If Me.Tag = "CT" Then
            Clear()
            Change_Clear()
            txtNewBuyer.Tag = ""
            txtNewBuyer.Text = ""
            txtNewCompany.Text = ""
            txtNewCompany.Tag = ""
        End If
    End Sub
    Private Sub Clear()
        ' Clearing does not blank the company box. It restores the default company from
        ' gblCompDet, so the company filter still applies after Clear.
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        txtBuyerName.Text = ""
        txtBuyerName.Tag = ""
        TxtGarment.Text = ""
        TxtGarment.Tag = ""

        TxtIpono.Text = ""
        TxtOrderNo.Tag = ""
        TxtOrderNo.Text = ""

        TxtArtNo.Text = ""
        TxtArtNo.Tag = ""
        TxtStyle.Text = ""
        TxtStyle.Tag = ""
        TxtSeason.Text = ""
        TxtSeason.Tag = ""
    End Sub
    Private Sub TxtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSeason.KeyUp
        If Trim(TxtSeason.Text) = "" Then
            TxtSeason.Text = ""
            TxtSeason.Tag = ""
        End If
    End Sub
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        '*******************************************************************************
        'Quit The form
        '*******************************************************************************
        Close()
    End Sub
    ''' <summary>
    ''' Example: ftp 1000 with overhead 10, rejection 2 and interest 1 percent, expense 50 and
    ''' freight 20 gives other costs 200 and a net total of 1200. Profit at 10 percent is 120, and
    ''' commission at 5 percent of 1320 is 66, for a gross of 1386.
    ''' </summary>
    Private Sub tbOvrhd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOvrhd.TextChanged, tbRej.TextChanged, tbIntr.TextChanged, tbpro.TextChanged, tbcom.TextChanged, tbftp.TextChanged, tbExp.TextChanged, tbfr.TextChanged
        ' Recomputes the whole costing chain whenever a listed box changes. Val reads an empty or
        ' non-numeric box as 0, so a half-typed entry costs as zero. tbExp and tbfr are read here
        ' and are in the Handles list, so editing them alone also recomputes.
        Dim ftp As Double = Val(tbftp.Text), perV, amtV, dumval, profitpercent, profit, acpercent, acval As Double
        perV = Val(tbOvrhd.Text)
        tbohval.Text = Format((ftp * perV) / 100, "#0.00")
        ' Every percentage is taken of ftp alone, not of the running total, so the order of these
        ' steps does not change the result.
        dumval = dumval + (ftp * perV) / 100
        perV = Val(tbRej.Text)
        tbrejval.Text = Format((ftp * perV) / 100, "#0.00")
        dumval = dumval + (ftp * perV) / 100
        perV = Val(tbIntr.Text)
        tbintVal.Text = Format((ftp * perV) / 100, "#0.00")
        dumval = dumval + (ftp * perV) / 100
        amtV = Val(tbExp.Text)
        dumval = dumval + amtV
        amtV = Val(tbfr.Text)
        dumval = dumval + amtV
        tbOc.Text = Format((dumval), "#0.00")
        ' The net total is ftp plus all the other costs. Profit is taken as a percentage of this
        ' net total.
        Dim ntcval As Double = dumval + ftp
        tbNetTot.Text = Format((ntcval), "#0.00")
        perV = Val(tbpro.Text)
        profit = (((ntcval) * perV) / 100)
        tbprofitval.Text = Format((profit), "#0.00")
        perV = Val(tbcom.Text)
        ' Commission is charged on the net total plus profit, so it includes the profit amount.
        acval = (((ntcval + profit) * perV) / 100)
        tbacval.Text = Format((acval), "#0.00")
        tbgcost.Text = Format((ntcval + profit + acval), "#0.00")
    End Sub
    ''' <summary>
    ''' Each edit re-sums column 2 over every grid row, treating a blank or non-numeric cell as 0.
    ''' </summary>
    Private Sub grddtl_EditChange(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_EditChangeEvent) Handles grddtl.EditChange
        Dim cst As Double = 0
        For Row As Integer = 1 To Me.grddtl.MaxRows
            Me.grddtl.Row = Row
            Me.grddtl.Col = 2
            cst = cst + Val(Me.grddtl.Text)
        Next
        ' Act(0) and Act(1) are added to the grid total. Setting tbftp.Text raises its
        ' TextChanged, which is in tbOvrhd_TextChanged's Handles list, so the whole costing chain
        ' is recomputed.
        tbftp.Text = Format(Act(0) + Act(1) + cst, "#0.00")
    End Sub
End Class
