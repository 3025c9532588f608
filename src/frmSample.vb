Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Windows.Forms

Partial Public Class frmSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every header field, its paired Tag and each option, date and grid to the blank state
    ''' of a new sample. Tags hold the IDs that go with the visible Text, so both are cleared
    ''' together. OptRegular is unchecked and then checked so that CheckedChanged is raised even
    ''' when it was already checked.
    ''' </summary>
    Private Sub ClearText()
        txtCompany.Text = "" : txtCompany.Tag = "" : txtSeason.Text = ""
        txtSeason.Tag = "" : lblUser.Text = "" : lblUser.Tag = ""
        txtBuyer.Text = "" : txtBuyer.Tag = "" : txtGarDesc.Text = ""
        txtGarDesc.Tag = "" : txtCountry.Text = "" : txtCountry.Tag = ""
        txtOrderNo.Text = "" : txtStyle.Text = "" : txtSampNo.Text = ""
        txtSampNo.Tag = "" : txtRepSampNo.Text = "" : txtRepSampNo.Tag = ""
        ' Format with "#.00" drops the leading zero, so a zero total shows as ".00" rather than
        ' "0.00".
        txtTotAssort.Text = Format(Val(0), "#.00")
        txtSampDt.Text = Today() : txtSampTime.Text = Format(Now, "HH:mm:ss")
        OptRegular.Checked = False : OptRegular.Checked = True : txtIpoNo.Text = ""
        txtOrderDT.Text = Today() : txtPurpose.Text = "" : txtWarp.Text = ""
        txtDelReqOn.Text = Today() : chkEntryFinished.Checked = False
        ChkRepeat.Checked = False : txtPatternUse.Text = "" : txtPurpose.Text = ""
        txtWashDesc.Text = "" : txtSpecialInst.Text = "" : txtFabType.Text = ""
        txtGSM.Text = "" : txtWgt.Text = "" : txtArtNo.Text = "" : txtReference.Text = ""
        txtSupplier.Text = "" : txtSupplier.Tag = 0 : txtReqTime.Text = "00:00"
        txtJobNo.Text = "" : txtImporter.Text = "" : txtImporter.Tag = ""
        txtAgent.Text = "" : txtAmend.Text = "" : txtLabel.Text = ""
        TxtEnqNo.Text = "" : TxtEnqNo.Tag = 0 : txtEnqDt.Text = Today()
        txtCostNo.Text = "" : txtCostNo.Tag = 0 : txtCostDt.Text = Today()
        txtMerchand.Text = "" : txtMerchand.Tag = 0 : txtUOM.Text = ""
        txtUOM.Tag = 0 : txtQty.Text = "" : txtModelNo.Text = "" : txtFabric.Text = ""
        txtPacking.Text = "" : chkWithGSP.Checked = False : TextBoxPrintDesc.Text = ""
        DateTimePickerCadRcdDate.Value = Now.Date : DateTimePickerCadRcdDate.Checked = False
        TxtFabricOrigin.Text = "" : TxtSampleSize.Text = ""
        txtOriginalSampleReceiptDate.Text = "" : txtFabricRcdTargetDate.Text = "" : txtFabricRcdDate.Text = "" : txtSampleSendingDate.Text = "" : txtEmbroideryDesc.Text = ""
        PanelCalenter.Visible = False
        ComboBoxOrgSampleRef.SelectedIndex = 0
        TextBoxDivision.Text = "" : TextBoxDivision.Tag = 0
        OptGarment.Checked = False : OptFabric.Checked = False
        OptBoth.Checked = False : OptOthers.Checked = True : OptKnitted.Checked = False
        ' Shrinking to one row and two columns drops all colour rows and size columns and keeps
        ' only the header row ("Color" and "Total" as set in Init). Growing back to two rows
        ' leaves one empty colour row.
        grdAssort.MaxRows = 1 : grdAssort.MaxCols = 2 : grdAssort.MaxRows = 2
        ' Setting MaxRows to 0 first throws away existing contents, and then 50 blank rows are
        ' recreated. The trim, process and approval grids below are reset the same way.
        grdFabDetails.MaxRows = 0 : grdFabDetails.MaxRows = 50
        grdTrimDetails.MaxRows = 0 : grdTrimDetails.MaxRows = 50
        grdProcessDetails.MaxRows = 0 : grdProcessDetails.MaxRows = 50
        grdAppDetails.MaxRows = 0 : grdAppDetails.MaxRows = 50
        TextBoxSampleRef.Text = ""
        TextBoxTemplateName.Text = "" : TextBoxTemplateName.Tag = 0
    End Sub
    ''' <summary>
    ''' The text fields' ReadOnly follows the flag directly, while txtReference.Enabled also follows
    ''' it. So True locks typing in the header boxes but enables txtReference. Ena_Det also sets
    ''' txtReference, so whichever of the two runs last decides its state.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtCompany.ReadOnly = Ena : txtSeason.ReadOnly = Ena : txtBuyer.ReadOnly = Ena : txtGarDesc.ReadOnly = Ena : txtCountry.ReadOnly = Ena : txtRepSampNo.ReadOnly = Ena : txtImporter.ReadOnly = Ena : txtReference.Enabled = Ena
    End Sub

    ''' <summary>
    ''' Turns the detail tabs, fabric-type options, header-side boxes and the date fields on or off
    ''' together. Init passes False so details stay locked until a lookup in IpoNoHelp succeeds and
    ''' passes True.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)
        TabAssort.Enabled = Ena : TabFab.Enabled = Ena : TabTrim.Enabled = Ena : TabInst.Enabled = Ena : TabProdProc.Enabled = Ena : TabApprove.Enabled = Ena : TabAmend.Enabled = Ena
        KnittedFrame.Enabled = Ena : cboSampleType.Enabled = Ena : OptKnitted.Enabled = Ena : OptWoven.Enabled = Ena : txtArtNo.Enabled = Ena : txtReference.Enabled = Ena : txtSupplier.Enabled = Ena : txtLabel.Enabled = Ena
        Label2.Enabled = Ena : Label20.Enabled = Ena : lblcountry.Enabled = Ena : txtSampNo.Enabled = Ena : txtOrderNo.Enabled = Ena
        DateTimePickerCadRcdDate.Enabled = Ena : txtOriginalSampleReceiptDate.Enabled = Ena : txtFabricRcdTargetDate.Enabled = Ena : txtFabricRcdDate.Enabled = Ena : txtSampleSendingDate.Enabled = Ena : txtEmbroideryDesc.Enabled = Ena
    End Sub
    ''' <summary>
    ''' Puts the form into fresh-entry mode: clears everything, locks details, fills the company
    ''' from the global company details and rebuilds the assortment header. ClearText must run
    ''' before the company is set, or it would wipe the company again.
    ''' </summary>
    Private Sub Init()
        OpType = "" : LabelTrackChanges.Tag = ""
        ClearText() : Ena_Head(True) : Ena_Det(False) : ClearPhoto()
        txtSampNo.ReadOnly = False : txtSampNo.Enabled = True : txtSampTime.Enabled = False
        txtCompany.Text = gblCompDet.Company : txtCompany.Tag = gblCompDet.CompanyId : grpType.Enabled = False
        If txtSampNo.ReadOnly = False Then txtSampNo.Focus()
        ' Row 1 of grdAssort is a header: column 1 reads "Color" and the last column is a static
        ' "Total". Size columns are inserted between them by btnSizeAdd.
        grdAssort.MaxRows = 1 : grdAssort.MaxCols = 2 : grdAssort.Row = 1
        grdAssort.Col = 1 : grdAssort.Text = "Color" : grdAssort.Col = 2
        grdAssort.CellType = FPSpread.CellTypeConstants.CellTypeStaticText : grdAssort.Text = "Total"
        ToolbarWhenLoad(tbrGeneral)
        ' A form tagged "Approved" hides ToolBarButton1.
        If Me.Tag = "Approved" Then
            ToolBarButton1.Visible = False
        End If
        ' Woven is forced as the fabric type and knitted cannot be chosen. Toolbar button 8 is
        ' hidden after ToolbarWhenLoad has set up the toolbar.
        OptKnitted.Enabled = False : OptWoven.Checked = True : tbrGeneral.Buttons(8).Visible = False
    End Sub

    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
        ' Appends one blank colour row at the bottom of the assortment grid.
        grdAssort.MaxRows = grdAssort.MaxRows + 1
    End Sub

    Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColorSub.Click
        ' Row 1 is the header, so nothing is removed when it is the only row or when it is the
        ' active row.
        If grdAssort.MaxRows = 1 Then Exit Sub
        If grdAssort.ActiveRow = 1 Then Exit Sub
        ' Delete_Row gets the active row before the row count is reduced by one.
        Delete_Row(grdAssort.ActiveRow, grdAssort, 1)
        grdAssort.MaxRows = grdAssort.MaxRows - 1
    End Sub

    Private Sub btnSizeAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeAdd.Click
        ' Col points at the current last column (Total) before the grid grows, and the insert
        ' happens at that position. Starting from two columns, Col=2 and MaxCols becomes 3, giving
        ' Color, new size, Total.
        grdAssort.Col = grdAssort.MaxCols : grdAssort.MaxCols = grdAssort.MaxCols + 1
        grdAssort.Action = FPSpread.ActionConstants.ActionInsertCol
    End Sub

    Private Sub btnSizeSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeSub.Click
        ' At least the Color and Total columns are kept. The column removed is whichever one is
        ' active.
        If grdAssort.MaxCols <= 2 Then Exit Sub
        grdAssort.Col = grdAssort.ActiveCol
        grdAssort.Action = FPSpread.ActionConstants.ActionDeleteCol
        grdAssort.MaxCols = grdAssort.MaxCols - 1
    End Sub


    Private Sub txtIpoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyDown
        ' Enter or F2 in the IPO box opens the lookup for the selected source type.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then IpoNoHelp()
    End Sub

    ''' <summary>
    ''' Builds a filter fragment in sQry in which each clause starts with " And". It then opens the
    ''' lookup for the checked source (regular IPO, enquiry or pre-costing) and copies the chosen
    ''' record into the header. sQry starts as Nothing, which concatenates as an empty string. The
    ''' company clause is added only when Val of the visible company text is nonzero.
    ''' </summary>
    Private Sub IpoNoHelp()
        Dim sQry As String
        Dim Costs As New clsGblSearch
        Dim Ipo As New clsGblSearch.IPONO
        Dim Enq As New clsGblSearch.EnqType
        Dim ds As DataSet
        Dim Str, NewStr As String
        Dim objService As WovenServ.WovenService
        If Val(txtCompany.Text) <> 0 Then sQry = sQry & " And CompID= " & Val(txtCompany.Tag)
        ' A chosen buyer narrows the search to that buyer's ID. Otherwise it is limited to the
        ' user's permitted buyer list, with the E. alias for the enquiry query.
        If Val(txtBuyer.Text) <> 0 Then
            sQry = sQry & " And BuyerID=" & Val(txtBuyer.Tag)
        Else
            If OptRegular.Checked Then
                sQry = sQry & " And BuyerId in " & gblUserDet.strBuyerIds
            ElseIf OptEnquiry.Checked Then
                sQry = sQry & " And E.BuyerID in " & gblUserDet.strBuyerIds
            End If
        End If
        If OptRegular.Checked Then sQry = sQry & " And Assorted='Y'"
        If OptRegular.Checked Then
            If Val(txtCompany.Tag) <> 0 Then
                sQry = sQry & " And CompanyID= " & Val(txtCompany.Tag)
            End If
            ' IPOHelp returns a structure whose Ret is True only when a record was picked. Nothing
            ' on the form changes otherwise.
            Ipo = Costs.IPOHelp(Trim(txtIpoNo.Text), sQry, False, False, False, 1)
            If Ipo.Ret Then
                txtIpoNo.Text = Val(Ipo.Ipono)
                txtOrderNo.Text = Trim(Ipo.OrderNo)
                txtOrderNo.Tag = Val(Ipo.Orderid)
                txtStyle.Text = Trim(Ipo.Style)
                txtGarDesc.Text = Trim(Ipo.Garment)
                txtGarDesc.Tag = Val(Ipo.GarmentId)
                txtCountry.Text = Trim(Ipo.country)
                txtCountry.Tag = Val(Ipo.CountryID)
                txtCompany.Text = Trim(Ipo.Company)
                txtCompany.Tag = Val(Ipo.CompanyID)
                txtBuyer.Text = Trim(Ipo.Buyer)
                txtBuyer.Tag = Val(Ipo.BuyerID)
                txtSeason.Text = Trim(Ipo.Season)
                txtSeason.Tag = Val(Ipo.SeasonID)
                txtOrderDT.Value = CDate(Ipo.OrderDt)
                txtArtNo.Text = Trim(Ipo.Article)
                ' For IPO 1234 the reference becomes " IpoNo - 1234," followed by the order date
                ' text just set above it.
                txtReference.Text = " IpoNo - " & Val(txtIpoNo.Text) & "," & Trim(txtOrderDT.Text)
                ' txtIpoNo.Text was just set from Val, so CLng gets a numeric string. The bulk
                ' header, order, fabric and trim retrievals run before SetQty and before the
                ' details are unlocked.
                RetBulkHeader(CLng(txtIpoNo.Text))
                ReterivalIPo(Val(txtOrderNo.Tag))
                RetrieveFabSpec(Val(txtIpoNo.Text))
                RetrieveTrimSpec(Val(txtIpoNo.Text))
                SetQty() : Ena_Head(False) : Ena_Det(True)
            End If
        ElseIf OptEnquiry.Checked Then
            ' The enquiry query aliases the company table as C, so the company clause is qualified
            ' differently from the regular branch.
            If Val(txtCompany.Tag) <> 0 Then sQry = sQry & " And C.CompanyID= " & Val(txtCompany.Tag)
            Enq = Costs.EnqHelp(Trim(txtIpoNo.Text), sQry, False)
            If Enq.Ret Then
                txtIpoNo.Text = Val(Enq.EnqsNo)
                ' The box shows the enquiry's display number while its Tag keeps the internal
                ' EnqNo used by the importer query below.
                txtIpoNo.Tag = Val(Enq.EnqNo)
                txtOrderDT.Text = Enq.EnqDt
                txtStyle.Text = Trim(Enq.Style)
                txtOrderNo.Text = Trim(Enq.OrderNo)
                txtCompany.Text = Trim(Enq.Company)
                txtCompany.Tag = Val(Enq.CompanyID)
                txtGarDesc.Text = Trim(Enq.Garment)
                txtGarDesc.Tag = Val(Enq.GarmentId)
                txtCountry.Text = Trim(Enq.Country)
                txtCountry.Tag = Val(Enq.CountryId)
                txtBuyer.Text = Trim(Enq.Buyer)
                txtBuyer.Tag = Val(Enq.BuyerID)
                txtReference.Text = " EnqNo - " & Val(txtIpoNo.Text) & "," & Trim(txtOrderDT.Text)
                txtOrderNo.ReadOnly = False : txtStyle.ReadOnly = False : txtReference.Enabled = False
                objService = New WovenServ.WovenService
                ' Importer and season are not part of the enquiry lookup result, so they are
                ' fetched separately through the web service, keyed on the internal enquiry
                ' number. The XML reply is turned back into a DataSet.
                Str = "Select Buyer as Importer,B.BuyerID as ImporterID,S.Season,isnull(E.Seasonid,0) as SeasonId from tblBuyerMst B,tblEnqhdr E,tblSeasonMst as S where S.Seasonid=E.SeasonId and E.ImporterID=B.BuyerID and E.EnqNo=" & Val(txtIpoNo.Tag)
                NewStr = objService.ExecuteQuery(Trim(Str)).OuterXml
                ds = GetDataSet(NewStr, "")
                ' With no matching row, Rows(0) throws and the error is ignored, leaving importer
                ' and season unchanged.
                Try
                    txtImporter.Text = Trim(ds.Tables(0).Rows(0).Item("Importer"))
                    txtImporter.Tag = Val(ds.Tables(0).Rows(0).Item("ImporterID"))
                    txtSeason.Text = Trim(ds.Tables(0).Rows(0).Item("Season"))
                    txtSeason.Tag = Val(ds.Tables(0).Rows(0).Item("SeasonId"))
                Catch ex As Exception
                End Try
            End If
            ' The order date is disabled after every enquiry lookup, whether or not a record was
            ' picked.
            txtOrderDT.Enabled = False
        ElseIf OptCosting.Checked Then
            Dim ty As New clsGblSearch.Costtype
            Dim strBuyerId As String
            Try
                ' The pre-costing lookup receives only the financial-year filter for the current
                ' company, plus the buyer when one is already chosen.
                strBuyerId = " And FinYear='" & gblParameterValue("FinYear", gblCompDet.CompanyId) & "'"
                If Val(txtBuyer.Tag) > 0 Then strBuyerId = strBuyerId & " And Buyerid =" & Val(txtBuyer.Tag)
                sQry = sQry & " and AppFlag ='Y'"
                ty = Costs.preCostingHelp(Trim(txtIpoNo.Text), strBuyerId, True)
                If ty.Ret Then
                    txtBuyer.Text = Trim(ty.Buyer)
                    txtIpoNo.Text = Val(ty.CostsNo)
                    ' Text shows CostsNo while the Tag keeps CostNo, which EditRetrive uses to
                    ' load the costing.
                    txtIpoNo.Tag = Val(ty.CostNo) : txtCompany.Text = gblCompDet.Company : txtCompany.Tag = gblCompDet.CompanyId
                    EditRetrive(Val(txtIpoNo.Tag)) : SetQty() : Ena_Head(False) : Ena_Det(True)
                    If Not ChkRepeat.Checked Then
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads a pre-costing through the service. The DataSet arrives as pairs of tables: a data
    ''' table at even index k, and table k+1 whose first cell holds its name. Each non-empty data
    ''' table with a partner is renamed and copied into DsTemp. For example, if table 1 holds
    ''' "tblPreCostHdr", table 0 becomes the header. An error while pairing is swallowed, keeping
    ''' whatever was copied so far.
    ''' </summary>
    Private Function EditRetrive(ByVal intCostNo As Integer)
        Dim objservice As New WovenServ.WovenService
        Dim mainXmlDoc As New Xml.XmlDocument
        Dim Ds As New DataSet : Dim DsTemp As New DataSet
        Try
            DsTemp = New DataSet
            Ds = objservice.PreCostingRet(intCostNo, False)
            ' An empty first table means no costing was found, and the form is left as it was.
            If Ds.Tables(0).Rows.Count = 0 Then Exit Function
            Try
                For k As Integer = 0 To Ds.Tables.Count - 1 Step 2
                    If Ds.Tables(k).Rows.Count > 0 Then
                        If Ds.Tables.Count >= k + 2 Then
                            Ds.Tables(k).TableName = Trim(Ds.Tables(k + 1).Rows(0).Item(0))
                            DsTemp.Tables.Add(Ds.Tables(k).Copy)
                        End If
                    End If
                Next
            Catch ex As Exception

            End Try
            If DsTemp.Tables.Contains("tblPreCostHdr") = False Then
                Exit Function
            End If
            ' Header fields come from the first header row. A DBNull in any column makes Trim
            ' fail, and the outer Catch shows the message, keeping the fields already filled.
            With DsTemp.Tables("tblPreCostHdr").Rows(0)

                txtBuyer.Text = Trim(.Item("Buyer"))
                txtBuyer.Tag = Val(.Item("BuyerId"))
                txtOrderDT.Value = Trim(.Item("CostDt"))
                txtStyle.Text = Trim(.Item("Style"))
                txtQty.Text = Val(.Item("Qty"))
                txtUOM.Text = Trim(.Item("UOMDesc"))
                txtUOM.Tag = Val(.Item("Qty_UOMId"))
                txtMerchand.Text = Trim(.Item("Merch"))
                txtMerchand.Tag = Val(.Item("Merch_UserId"))
                TxtEnqNo.Text = Trim(.Item("EnqNo"))
                TxtEnqNo.Tag = Val(.Item("EnqNo"))
                txtSeason.Text = Trim(.Item("Season"))
                txtSeason.Tag = Val(.Item("SeasonID"))
                txtGarDesc.Tag = Val(.Item("GarmentId"))
                txtGarDesc.Text = Trim(.Item("Garment"))
                txtFabric.Text = Trim(.Item("Fabric"))
                txtPacking.Text = Trim(.Item("Orderno"))
                ' WithGSP is compared case-insensitively against "y". Any other value leaves the
                ' box unchecked.
                If LCase(Trim(.Item("WithGSP"))) = "y" Then chkWithGSP.Checked = True Else chkWithGSP.Checked = False
            End With
            ' CnfGroup from the header is passed on so that LoadFabric receives the confirmed
            ' fabric group.
            LoadDetails(DsTemp, DsTemp.Tables("tblPreCostHdr").Rows(0).Item("CnfGroup"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Function

    ''' <summary>
    ''' Each detail section loads only when its named table exists and has rows, so absent sections
    ''' leave their grids as ClearText left them.
    ''' </summary>
    Private Sub LoadDetails(ByVal Ds As DataSet, ByVal CnfGroup As String)
        Try

            If Ds.Tables.Contains("tblPreCostFabricDtl") Then
                If Ds.Tables("tblPreCostFabricDtl").Rows.Count > 0 Then LoadFabric(Ds.Tables("tblPreCostFabricDtl"), CnfGroup)
            End If
            If Ds.Tables.Contains("tblPreCostTrimDtl") Then
                If Ds.Tables("tblPreCostTrimDtl").Rows.Count > 0 Then LoadTrims(Ds.Tables("tblPreCostTrimDtl"))
            End If
            If Ds.Tables.Contains("tblPreCostProcessDtl") Then
                If Ds.Tables("tblPreCostProcessDtl").Rows.Count > 0 Then LoadProcess(Ds.Tables("tblPreCostProcessDtl"))
            End If

            If Ds.Tables.Contains("SampleImage") Then
                If Ds.Tables("SampleImage").Rows.Count > 0 Then RetriveSampleImage(Ds)
            End If

            ' DoEvents lets the grids and image repaint before the modal message box appears. That
            ' notice is shown only when fabric rows were loaded.
            Application.DoEvents()
            If Ds.Tables.Contains("tblPreCostFabricDtl") Then
                If Ds.Tables("tblPreCostFabricDtl").Rows.Count > 0 Then MsgBox("Confirmed Fabric Group only will Load here", MsgBoxStyle.Information, Me.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
End Class
