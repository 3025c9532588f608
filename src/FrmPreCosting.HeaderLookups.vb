' Handles the header section of the pre-costing form: Enter-key focus movement, filtering of
' keystrokes in price and percentage boxes, and master-data lookups run through clsGblSearch.
' Pressing Enter moves focus through the header in a fixed chain: season, garment, fabric,
' packing, the two target prices, the GSP checkbox and finally cell (1,1) of the fabric grid. Each
' label click passes a synthetic F2 key event to the KeyDown handler of the matching text box, so
' mouse and keyboard lookups take the same path. The lookup routines put the chosen name in a
' control's Text and its id in its Tag, and most of them skip the lookup while that Tag is already
' nonzero. The percentage boxes rebuild their net totals on every text change and then rerun the
' form's calculation routines.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.math
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

#Region "KeyPress Events"
    ''' <summary>
    ''' Only Enter (Chr(13)) is acted on here; any other key reaches the box unfiltered.
    ''' </summary>
    Private Sub txtSeason_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSeason.KeyPress
        If e.KeyChar = Chr(13) Then
            txtGarment.Focus()
        End If
    End Sub
    Private Sub txtGarment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGarment.KeyPress
        If e.KeyChar = Chr(13) Then
            txtFabric.Focus()
        End If
    End Sub
    Private Sub txtFabric_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFabric.KeyPress
        If e.KeyChar = Chr(13) Then
            txtPacking.Focus()
        End If
    End Sub
    Private Sub txtPacking_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPacking.KeyPress
        If e.KeyChar = Chr(13) Then
            txttargetPrcice1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus on, while every other key is passed to CheckNumber with the current text
    ''' and 2; its result goes into e.Handled, so a True return drops the keystroke.
    ''' </summary>
    Private Sub txttargetPrcice1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txttargetPrcice1.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTargetPrice2.Focus()
        Else
            Dim clsgbl As New clsGblSearch
            e.Handled = clsgbl.CheckNumber(txttargetPrcice1.Text, 2, e)
        End If
    End Sub
    Private Sub txtTargetPrice2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTargetPrice2.KeyPress
        If e.KeyChar = Chr(13) Then
            ChkGSP.Focus()
        Else
            Dim clsgbl As New clsGblSearch
            e.Handled = clsgbl.CheckNumber(txtTargetPrice2.Text, 2, e)
        End If
    End Sub

    ''' <summary>
    ''' Enter on the checkbox leaves the header: it selects the first tab, makes row 1, column 1 of
    ''' GrdFabric the active cell and then gives the grid focus.
    ''' </summary>
    Private Sub ChkGSP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ChkGSP.KeyPress
        If e.KeyChar = Chr(13) Then
            TabDetail.SelectedIndex = 0
            GrdFabric.SetActiveCell(1, 1)
            GrdFabric.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Unlike the header boxes, Enter gets no special handling here; every key, Enter included,
    ''' goes through CheckNumber.
    ''' </summary>
    Private Sub txtNetPer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNetPer.KeyPress
        Dim clsGbl As New clsGblSearch
        e.Handled = clsGbl.CheckNumber(txtNetPer.Text, 2, e)
    End Sub

    ''' <summary>
    ''' This fires on every text change, including changes made by code, so FabricCalculation reruns
    ''' after each accepted keystroke.
    ''' </summary>
    Private Sub txtNetPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetPer.TextChanged
        FabricCalculation()
    End Sub

    Private Sub txtNetPerTrims_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNetPerTrims.KeyPress
        Dim clsGbl As New clsGblSearch
        e.Handled = clsGbl.CheckNumber(txtNetPerTrims.Text, 2, e)
    End Sub
    ''' <summary>
    ''' The net trims total is the grand total plus the given percentage of it when both values are
    ''' positive. For example, grand 200 and percent 5 gives 200 + 10 = "210.000". A blank, zero or
    ''' negative value makes net equal the grand total, because Val returns 0 for text it cannot
    ''' read. MISCalculations then runs on the updated net value.
    ''' </summary>
    Private Sub txtNetPerTrims_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetPerTrims.TextChanged
        Dim netPer As Double
        netPer = Val(txtNetPerTrims.Text)
        Dim Grand As Double
        Grand = Val(txtGrandtrims.Text)
        If netPer > 0 And Grand > 0 Then
            Me.txtNetTrims.Text = Format(Val(Grand) + Val((Grand * netPer / 100)), "#0.000")
        Else
            Me.txtNetTrims.Text = Format(Val(Grand), "0.000")
        End If
        MISCalculations()
    End Sub
    Private Sub txtNetPerProc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNetPerProc.KeyPress
        Dim clsGbl As New clsGblSearch
        e.Handled = clsGbl.CheckNumber(txtNetPerProc.Text, 2, e)
    End Sub
    ''' <summary>
    ''' Same rule as for trims, applied to processing: grand 150 and percent 10 gives 150 + 15 =
    ''' "165.000", and otherwise net equals grand. MISCalculations runs afterwards.
    ''' </summary>
    Private Sub txtNetPerProc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetPerProc.TextChanged
        Dim netPer As Double
        netPer = Val(txtNetPerProc.Text)
        Dim Grand As Double
        Grand = Val(txtgrandProc.Text)
        If netPer > 0 And Grand > 0 Then
            Me.txtNetProc.Text = Format(Val(Grand) + Val((Grand * netPer / 100)), "#0.000")
        Else
            Me.txtNetProc.Text = Format(Val(Grand), "#0.000")
        End If
        MISCalculations()
    End Sub


#End Region

#Region "Label Events"
    ''' <summary>
    ''' The label, not the text box, is passed on as sender, together with a new KeyEventArgs whose
    ''' only key is F2.
    ''' </summary>
    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Dim eBuyer As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Me.txtBuyer_KeyDown(sender, eBuyer)
    End Sub
    Private Sub lblCostNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCostNo.Click
        Dim eCostNo As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Me.txtCostNo_KeyDown(sender, eCostNo)
    End Sub
    Private Sub lblCurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCurrency.Click
        Dim eCurrency As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Me.txtCurrency_KeyDown(sender, eCurrency)
    End Sub
    Private Sub lblUOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUOM.Click
        Dim eUOM As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Me.txtUOM_KeyDown(sender, eUOM)
    End Sub
    Private Sub lblMerchandiser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMerchandiser.Click
        Dim eMerchandiser As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Me.txtMerch_KeyDown(sender, eMerchandiser)
    End Sub
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Dim eCompany As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Me.txtCompany_KeyDown(sender, eCompany)
    End Sub
    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Dim eSeason As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Me.txtSeason_KeyDown(sender, eSeason)
    End Sub
    Private Sub lblGarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Dim eGarment As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Me.txtGarment_KeyDown(sender, eGarment)
    End Sub

#End Region

#Region "Help Definition"
    ''' <summary>
    ''' A nonzero txtBuyer.Tag counts as an already resolved buyer, so the lookup runs only while
    ''' the tag is 0. To change the buyer, the tag has to be reset to 0 first.
    ''' </summary>
    Private Sub BuyerHelp()
        If Val(txtBuyer.Tag) <> 0 Then Exit Sub
        Dim clsGbl As New clsGblSearch
        Dim BuyType As New clsGblSearch.BuyerType
        Try
            BuyType = clsGbl.BuyerHelp(Trim(txtBuyer.Text), True, 0)
            With BuyType

                If .Ret Then
                    txtBuyer.Text = Trim(.Buyer)
                    txtBuyer.Tag = Val(.BuyerId)
                    ' After a selection, a new record moves on to the style box; otherwise focus
                    ' goes to the cost number, but only when that box is enabled.
                    If OpType = "New" Then
                        txtStyle.Focus()
                    Else
                        If txtCostNo.Enabled Then
                            txtCostNo.Focus()
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' For a new record the cost-number lookup is offered only when Repeat is checked, so an
    ''' existing costing can be copied. A cost number already bound (nonzero tag) also stops the
    ''' lookup.
    ''' </summary>
    Private Sub CostNoHelp()
        If OpType = "New" And ChkRepeat.Checked = False Then Exit Sub
        If Val(txtCostNo.Tag) <> 0 Then Exit Sub

        Dim clsGbl As New clsGblSearch
        Dim costType As New clsGblSearch.Costtype
        Try
            Dim strCond As String
            ' Builds a filter of " And ..." clauses for the help query. Financial year and company
            ' are always included; the buyer is added only when one has been chosen.
            strCond = " And FinYear='" & gblParameterValue("FinYear", gblCompDet.CompanyId) & "'"
            If Val(txtBuyer.Tag) > 0 Then strCond += " And Buyerid =" & Val(txtBuyer.Tag)
            strCond += " And CompanyId =" & Val(gblCompDet.CompanyId)
            ' The form's Tag sets the mode. "factory" runs TempAmend first and searches factory
            ' costings; every other mode searches pre-costings.
            If LCase(Trim(Me.Tag)) = "factory" Then
                Call TempAmend()
                costType = clsGbl.FactoryCostingHelp(Trim(txtCostNo.Text), strCond, True)
            Else
                costType = clsGbl.preCostingHelp(Trim(txtCostNo.Text), strCond, True)
            End If
            With costType
                If .Ret Then
                    txtBuyer.Text = Trim(.Buyer)
                    ' The box shows the reference number (RefCostNo), while its Tag holds the
                    ' internal CostNo, which EditRetrive uses to load the record.
                    txtCostNo.Text = Val(.RefCostNo)
                    If Me.Tag = "precost" Or Me.Tag = "factory" Then
                        AppUser_Id = Val(.App_UserId)
                    End If
                    ' Both branches store CostNo in the tag; factory mode also loads the final
                    ' factory price into the text box and into fACTfINALvALUE.
                    If Me.Tag = "factory" Then
                        txtFinalFacRate.Text = Val(.FinFactoryPrice)
                        fACTfINALvALUE = Val(.FinFactoryPrice)
                        txtCostNo.Tag = Val(.CostNo)
                    Else
                        txtCostNo.Tag = Val(.CostNo)
                    End If
                    txtFactoryName.Text = Trim(.FactoryName)
                    txtFactoryName.Tag = Val(.FactoryNameId)
                    txtCompany.Text = gblCompDet.Company
                    txtCompany.Tag = gblCompDet.CompanyId
                    ' The record is loaded only after buyer, factory and company fields are filled
                    ' in, and before the toolbar and amendment state below are set.
                    EditRetrive(Val(txtCostNo.Tag))
                    If ChkRepeat.Checked = False Then
                        Call ToolbarWhenEditOrDelete(Me.tbrGeneral)
                    End If
                    ' In factory and factory-approval modes, an approved costing ("y") switches
                    ' button 2 to Amend, hides button 3 and marks the amendment checkbox. An
                    ' unapproved one shows Edit with button 3 visible. Both paths load the other
                    ' charges and call EnaDis(True).
                    If Trim(LCase(Me.Tag)) = "factory" Or LCase(Me.Tag) = "fcostingapproval" Then
                        If LCase(Trim(.Approved)) = "y" Then
                            ToolBarButton2.Visible = True
                            Call GetOtherCharges()
                            ToolBarButton2.Text = "Amend"
                            ToolBarButton3.Visible = False
                            ChkAmendment.Checked = True
                            ChkAmendment.Tag = "Amendment"
                            EnaDis(True)
                        Else
                            Call GetOtherCharges()
                            ToolBarButton2.Visible = True
                            ToolBarButton2.Text = "Edit"
                            ToolBarButton3.Visible = True
                            EnaDis(True)
                        End If
                    Else
                        ToolBarButton2.Text = "Edit"
                        ' In the remaining modes the Amend path is taken only when Approval is
                        ' "yes", the mode is not costingapproval and the operation is not New.
                        ' Note that this reads .Approval compared with "yes", while the factory
                        ' branch reads .Approved compared with "y".
                        If LCase(Trim(.Approval)) = "yes" And LCase(Me.Tag) <> "costingapproval" And OpType <> "New" Then
                            ToolBarButton2.Visible = True
                            ToolBarButton2.Text = "Amend"
                            ToolBarButton3.Visible = False
                            ChkAmendment.Checked = True
                            ChkAmendment.Tag = "Amendment"
                            EnaDis(True)
                        Else
                            If LCase(Me.Tag) = "costingapproval" Then
                                ToolBarButton3.Visible = False
                                EnaDis(False)
                            Else
                                ' Without Repeat, the record is opened for viewing and its cost
                                ' number becomes read-only. With Repeat, the loaded details stay
                                ' but the cost number text and tag are cleared, so no existing
                                ' costing number stays bound.
                                If ChkRepeat.Checked = False Then
                                    EnaDis(False)
                                    txtCostNo.ReadOnly = True
                                Else
                                    txtCostNo.Text = ""
                                    txtCostNo.Tag = 0
                                End If
                            End If
                        End If
                    End If
                    ' Every successful selection ends by recalculating the misc totals, whatever
                    ' mode or branch was taken.
                    Call CalculateMisc()
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub CompanyHelp()
        Dim clsGbl As New clsGblSearch
        Dim CompType As New clsGblSearch.CompanyType
        Try
            ' Same tag guard as the other lookups, but here it sits inside the Try block.
            If Val(txtCompany.Tag) <> 0 Then Exit Sub
            CompType = clsGbl.CompanyHelp(Trim(txtCompany.Text))
            With CompType
                If CompType.Ret Then
                    txtCompany.Text = Trim(.Company)
                    txtCompany.Tag = Val(.CompanyId)
                    txtSeason.Focus()
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub SeasonHelp()
        If Val(txtSeason.Tag) <> 0 Then Exit Sub

        ' Because clsgbl is declared As Object, the SeasonMaster call is bound at run time instead
        ' of being checked at compile time.
        Dim clsgbl As Object = New clsGblSearch
        Dim SeasonType As New clsGblSearch.SeasonType
        Try
            SeasonType = clsgbl.SeasonMaster(Trim(txtSeason.Text))
            If Not SeasonType.Ret Then Exit Sub
            txtSeason.Text = Trim(SeasonType.Season)
            txtSeason.Tag = Val(SeasonType.SeasonId)
            txtDivision.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub GarmentHelp()
        If Val(txtGarment.Tag) <> 0 Then Exit Sub
        Dim clsGbl As New clsGblSearch
        Dim GarmentType As New clsGblSearch.GarmentType
        Dim strDiv As String
        ' When a division has been chosen, the garment search is limited to that division's id.
        If Val(txtDivision.Tag) > 0 Then strDiv = " and G.DivId=" & Val(txtDivision.Tag)
        Try
            GarmentType = clsGbl.GarmentMaster(Trim(txtGarment.Text), False, "", strDiv)
            If Not GarmentType.Ret Then Exit Sub
            txtGarment.Text = Trim(GarmentType.Garment)
            txtGarment.Tag = Val(GarmentType.GarmentId)
            ' Focus moves on only if the fabric box is enabled; otherwise it stays on the garment
            ' box.
            If txtFabric.Enabled Then txtFabric.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other lookups, this one runs whatever txtMerch.Tag holds and has no exception
    ''' handler, so errors from UsersHelp reach the caller. "Y" is passed as the search argument.
    ''' </summary>
    Public Sub MerchandiserHelp()
        Dim strSearch As String
        Dim clsGbl As New clsGblSearch
        Dim UsType As New clsGblSearch.UsersType
        strSearch = "Y"
        UsType = clsGbl.UsersHelp(Trim(txtMerch.Text), 1, Trim(strSearch), "Users Help")
        With UsType
            If UsType.Ret Then
                txtMerch.Text = Trim(.UserCode)
                txtMerch.Tag = Val(.userid)
                txtCompany.Focus()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Serves both the header and grid cells. With ForHeader True the result goes to txtUOM, and
    ''' GridName, ActRow and ActCol are not used. With False the code and id are written into the
    ''' cell at ActRow/ActCol of GridName.
    ''' </summary>
    Private Sub UOMHelp(ByVal strDefltxt As String, ByVal GridName As AxFPSpread.AxvaSpread, Optional ByVal ActRow As Integer = 1, Optional ByVal ActCol As Integer = 1, Optional ByVal ForHeader As Boolean = True)
        Dim clsGbl As New clsGblSearch
        Dim UOMType As New clsGblSearch.UOMType
        Try
            UOMType = clsGbl.UOMMasterHelp("", "UOM Master", Trim(strDefltxt), 1, "UOM Code")
            With UOMType
                If UOMType.Ret Then
                    If ForHeader = True Then
                        txtUOM.Text = Trim(.UOMCode)
                        txtUOM.Tag = Val(.UOMId)
                        If txtCostSize.Enabled Then txtCostSize.Focus()
                    Else
                        With GridName
                            .Row = ActRow
                            .Col = ActCol
                            .Text = Trim(UOMType.UOMCode)
                            .CellTag = Val(UOMType.UOMId)
                        End With
                    End If
                End If
                UOMType = Nothing
                clsGbl = Nothing
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Currency comes from the country master. The chosen currency name and its CountryId go to the
    ''' header box or, when ForHeader is False, to the given grid cell.
    ''' </summary>
    Private Sub currencyHelp(ByVal strDefltxt As String, ByVal GridName As AxFPSpread.AxvaSpread, Optional ByVal ActRow As Integer = 1, Optional ByVal ActCol As Integer = 1, Optional ByVal ForHeader As Boolean = True)
        Dim clsGbl = New clsGblSearch
        Dim ctyType As New clsGblSearch.CountryType
        Try
            ctyType = clsGbl.CountryMaster("", "Currency Help", Trim(strDefltxt), 2)
            With ctyType
                If Not .Ret Then Exit Sub
                If ForHeader = True Then
                    txtCurrency.Text = Trim(.Currency)
                    txtCurrency.Tag = Val(.CountryId)
                Else
                    With GridName
                        .Row = ActRow
                        .Col = ActCol
                        .Text = Trim(ctyType.Currency)
                        .CellTag = Val(ctyType.CountryId)
                    End With
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Fills GrdFabric row ActRow at fixed columns whatever ActCol holds: 2 fabric, 3 composition,
    ''' 4 GSM, 6 UOM, 7 rate and 8 rate UOM. Columns 1 and 5 are left untouched, and ids go into
    ''' each cell's CellTag.
    ''' </summary>
    Private Sub FabricHelp(ByVal strDefltxt As String, ByVal ActRow As Integer, ByVal ActCol As Integer)
        Dim clsGbl As New clsGblSearch
        Dim item As String
        Dim ItemCodeRet As New clsGblSearch.ItemCodeType
        Try
            ItemCodeRet = clsGbl.ItemCodeRet(Trim(strDefltxt), item, True, 1, "O")
            If Not ItemCodeRet.Ret Then Exit Sub
            With GrdFabric
                .Row = ActRow
                .Col = 2
                .Text = Trim(ItemCodeRet.Fabric)
                .CellTag = Val(ItemCodeRet.FabId)
                .Col = 3
                .Text = Trim(ItemCodeRet.Composition)
                .CellTag = Val(ItemCodeRet.Contentid)
                .Col = 4
                .Text = Val(ItemCodeRet.GSM)
                .Col = 6
                .Text = Trim(ItemCodeRet.UOMCode)
                .CellTag = Val(ItemCodeRet.UOMID)
                .Col = 7
                ' The rate is shown with two decimals, so 12.5 appears as "12.50".
                .Text = Format(Val(ItemCodeRet.Rate), "#0.00")
                .Col = 8
                .Text = Trim(ItemCodeRet.RateUOMCode)
                .CellTag = Val(ItemCodeRet.RateUOMId)
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

#End Region

End Class
