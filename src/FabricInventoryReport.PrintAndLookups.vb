' Builds and shows the fabric inventory report, and wires the lookup labels that fill its filter
' boxes. Each label click calls a helper that opens a clsGblSearch picker seeded with the box's
' current text, then writes the chosen name into Text and, for many boxes, the chosen id into Tag.
' InventoryReport reads those Text and Tag values and turns the filled ones into a SQL condition
' string plus a readable caption. It runs one of two stored procedures, picked by cbWidth, and
' passes the first result table and fifteen report parameters to a new frmRDLCReportViewer. Load
' seeds the company before any lookup or report run.
Imports Microsoft.Reporting.WinForms
Imports Target.WovenServ

Partial Public Class FabricInventoryReport
    Inherits System.Windows.Forms.Form

    'Report - Wovan Fabric Inventory Report'

    Private Function InventoryReport()

        ' Collects the filter clauses. Each clause starts with " and", so any mix of them can be
        ' chained, and the whole string is sent as @Strcond.
        Dim strCond As String

        ' Holds the procedure's DataSet as XML text from OuterXml. It is then handed to
        ' GetDataSet, whose result becomes DS.
        Dim prgDs As String
        Try
            Dim WovenService As New WovenService
            Dim param As SqlParameter = New SqlParameter
            Dim parmHaving As SqlParameter = New SqlParameter

            ' Stays empty unless cbWidth is unchecked and a stock radio button is selected. Only
            ' the except-width procedure receives it.
            Dim Havingstr As String = ""
            ' Readable summary of the active filters, used as the report's Filter parameter. Later
            ' items start with " ," so a buyer X plus style S gives " ,Buyer : X ,Style : S" when
            ' no challan is entered.
            Dim CondleD As String = ""
            'Search Condition'
            If Val(txtCompany.Tag) <> 0 Then
                strCond = strCond & " and fh.Company_id= " & Val(txtCompany.Tag)
            End If
            If Trim(txtChellanRef.Text) <> "" Then
                ' Text filters are wrapped in single quotes with embedded quotes doubled. For
                ' example, O'Neil becomes 'O''Neil', so the value stays one literal.
                strCond = strCond & " and fh.ChallanRef= '" & Replace(Trim(txtChellanRef.Text), "'", "''") & "'"
                CondleD = CondleD & " Supplier Challan No : " & Trim(txtChellanRef.Text)
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                strCond = strCond & " and fd.BuyerId= " & Val(txtBuyer.Tag)
                CondleD = CondleD & " ,Buyer : " & Trim(txtBuyer.Text)
            End If
            ' Buyer group narrows the query but adds nothing to the caption.
            If Val(txtBuyerGrp.Tag) <> 0 Then
                strCond = strCond & " and fd.BuyerGrp= " & Val(txtBuyerGrp.Tag)
            End If
            If Val(txtReceivedFrom.Tag) <> 0 Then
                strCond = strCond & " and fh.SupplierId = " & Val(txtReceivedFrom.Tag)
                CondleD = CondleD & " ,Received From  : " & Trim(txtReceivedFrom.Text)
            End If
            If Trim(txtSampleType.Text) <> "" Then
                strCond = strCond & " and fd.Sample_Type= '" & Replace(Trim(txtSampleType.Text), "'", "''") & "'"
                CondleD = CondleD & " ,Sample : " & Trim(txtSampleType.Text)
            End If
            If Trim(txtStyle.Text) <> "" Then
                strCond = strCond & " and fd.Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'"
                CondleD = CondleD & " ,Style : " & Trim(txtStyle.Text)
            End If
            If Val(txtFabricQuality.Tag) <> 0 Then
                strCond = strCond & " and fd.Fabric_Type= " & Val(txtFabricQuality.Tag)
                CondleD = CondleD & " ,Fabric Quality : " & Trim(txtFabricQuality.Text)
            End If
            If Val(txtfabCompo.Tag) <> 0 Then
                strCond = strCond & "  and FabComp= " & Val(txtfabCompo.Tag)
                CondleD = CondleD & " ,Fabric Composition : " & Trim(txtfabCompo.Text)
            End If
            ' GSM and width are typed in, not picked, so they are tested with Val of the Text.
            ' "180" adds " and GSM=180", while blank, 0 or non-numeric text adds no filter.
            If Not Val(txtGsm.Text) = 0 Then
                strCond = strCond & "  and GSM=" & Val(txtGsm.Text)
                CondleD = CondleD & " ,GSM : " & Trim(txtGsm.Text)
            End If
            If Not Val(txtWidth.Text) = 0 Then
                strCond = strCond & "  and Width=" & Val(txtWidth.Text)
                CondleD = CondleD & " ,Width : " & Trim(txtWidth.Text)
            End If
            If Trim(txtColor.Text) <> "" Then
                strCond = strCond & " and Color = '" & Replace(Trim(txtColor.Text), "'", "''") & "'"
                CondleD = CondleD & " ,color : " & Trim(txtColor.Text)
            End If
            If Val(txtDivision.Tag) <> 0 Then
                strCond = strCond & " and fd.DivisionId= " & Val(txtDivision.Tag)
                CondleD = CondleD & " ,Division : " & Trim(txtDivision.Text)
            End If
            If Val(txtSeason.Tag) <> 0 Then
                strCond = strCond & " and fd.Seasonid= " & Val(txtSeason.Tag)
                CondleD = CondleD & " ,Season : " & Trim(txtSeason.Text)
            End If
            ' Index 0 of the combo means no fabric type filter. Any other item filters on its
            ' text.
            If Not CmbFabricType.SelectedIndex = 0 Then
                strCond = strCond & " and fd.FabricTypeNew= '" & Replace(Trim(CmbFabricType.SelectedItem).ToString, "'", "''") & "'"
                CondleD = CondleD & " ,Fabric Type : " & Trim(CmbFabricType.SelectedItem).ToString
            End If

            ' The date range is always applied. The received date is turned into yyyymmdd text
            ' with style 112 and compared as text, so it sorts correctly only if DtToYMD gives the
            ' same 8-digit form.
            strCond = strCond & " and convert(varchar(10),fh.Receiveddate,112) between '" & modCommon.DtToYMD(dtpFromDate.Text) & "' and '" & modCommon.DtToYMD(dtpToDate.Text) & "'"
            ' With cbWidth, the balance Qty_Received-updateIssQty is tested on each row. Without
            ' it, the summed balance is tested in HAVING. Example: rows 100-100 and 50-20 keep
            ' only the second row per-row, but their group sum of 30 passes "> 0". If neither
            ' radio button is checked, there is no stock filter.
            If cbWidth.Checked = True Then
                If rbStockItem.Checked = True Then
                    strCond = strCond & " and (fd.Qty_Received-updateIssQty) > 0 "
                ElseIf rbNonStock.Checked = True Then
                    strCond = strCond & " and (fd.Qty_Received-updateIssQty) = 0 "
                End If
            Else
                If rbStockItem.Checked = True Then
                    Havingstr = " having sum(fd.Qty_Received-updateIssQty) > 0 "
                ElseIf rbNonStock.Checked = True Then
                    Havingstr = " having sum(fd.Qty_Received-updateIssQty) = 0 "
                End If
            End If
            ' Both parameters go out as DbType.String, and their names must match the procedures'
            ' parameter names.
            param.ParameterName = "@Strcond"
            param.DbType = DbType.String
            param.Value = strCond

            parmHaving.ParameterName = "@Having"
            parmHaving.DbType = DbType.String
            parmHaving.Value = Havingstr

            ' The width procedure takes only @Strcond, while the except-width procedure also takes
            ' @Having.
            If cbWidth.Checked = True Then
                Dim Params() As SqlParameter = {param}
                prgDs = WovenService.FillDatasetFromProcedure("uspFabricInventoryReport", Params).OuterXml
            Else
                Dim Params() As SqlParameter = {param, parmHaving}
                prgDs = WovenService.FillDatasetFromProcedure("uspFabricInventoryExceptWidthReport", Params).OuterXml
            End If

            ' DS is not declared in this method, so the result stays reachable by other code in
            ' the class.
            DS = GetDataSet(prgDs, "")

            ' The three empty cases are no dataset, no tables, and no rows in the first table.
            ' Each shows a message, empties the grid and gives it 16 rows again, then returns
            ' before any viewer is created.
            If DS Is Nothing Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            End If
            If DS.Tables.Count <= 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            Else
                If DS.Tables(0).Rows.Count = 0 Then
                    MsgBox("Record not found", MsgBoxStyle.Critical, Me.Text)
                    GridDetails.MaxRows = 0
                    GridDetails.MaxRows = 16
                    Exit Function
                End If
            End If

            ' A new viewer is made on every run, so earlier reports stay open. The RDLC file is
            ' loaded from the RDLC folder under the application's startup path.
            Dim fViewer As New frmRDLCReportViewer
            Dim strReportPath As String = System.Windows.Forms.Application.StartupPath + "\RDLC\InventoryReport.rdlc"
            fViewer.ReportViewer1.LocalReport.ReportPath = strReportPath

            Dim CompNamePara As New ReportParameter
            CompNamePara.Name = "CompanyName"
            CompNamePara.Values.Add(Trim(gblCompDet.Company))

            Dim FilterPara As ReportParameter = New ReportParameter
            FilterPara.Name = "Filter"
            FilterPara.Values.Add(CondleD.ToString)

            Dim DateBwPara As New ReportParameter
            DateBwPara.Name = "DateBw"
            ' The date caption shows the pickers' displayed text, not the yyyymmdd form used in
            ' the query.
            DateBwPara.Values.Add("Supplier Challan Date From " & dtpFromDate.Text & " to " & dtpToDate.Text)

            ' Each checkbox becomes a "Y" or "N" string parameter. The names must match parameters
            ' declared in InventoryReport.rdlc, because SetParameters rejects unknown names and
            ' that error would land in the Catch below.
            Dim GrnNoDate As New ReportParameter
            GrnNoDate.Name = "GRNNoDateReq"
            If ChkGRNNo_Date.Checked = True Then
                GrnNoDate.Values.Add("Y")
            Else
                GrnNoDate.Values.Add("N")
            End If

            Dim BuyerPara As New ReportParameter
            BuyerPara.Name = "BuyerReq"
            If ChkBuyer.Checked = True Then
                BuyerPara.Values.Add("Y")
            Else
                BuyerPara.Values.Add("N")
            End If

            Dim DivisionPara As New ReportParameter
            DivisionPara.Name = "DivisionReq"
            If ChkDivision.Checked = True Then
                DivisionPara.Values.Add("Y")
            Else
                DivisionPara.Values.Add("N")
            End If

            Dim SamplePara As New ReportParameter
            SamplePara.Name = "SampleReq"
            If ChkSampleType.Checked = True Then
                SamplePara.Values.Add("Y")
            Else
                SamplePara.Values.Add("N")
            End If

            Dim IpoPara As New ReportParameter
            IpoPara.Name = "IpoReq"
            If ChkIPO_Style.Checked = True Then
                IpoPara.Values.Add("Y")
            Else
                IpoPara.Values.Add("N")
            End If

            Dim SeasonPara As New ReportParameter
            SeasonPara.Name = "SeasonReq"
            If ChkSeason.Checked = True Then
                SeasonPara.Values.Add("Y")
            Else
                SeasonPara.Values.Add("N")
            End If

            Dim HODPara As New ReportParameter
            HODPara.Name = "HODReq"
            If ChkHOD.Checked = True Then
                HODPara.Values.Add("Y")
            Else
                HODPara.Values.Add("N")
            End If

            Dim FabTypePara As New ReportParameter
            FabTypePara.Name = "FabTypeReq"
            If ChkFabricType.Checked = True Then
                FabTypePara.Values.Add("Y")
            Else
                FabTypePara.Values.Add("N")
            End If

            Dim PreparedPara As New ReportParameter
            PreparedPara.Name = "PreparedReq"
            If ChkPreparedBy.Checked = True Then
                PreparedPara.Values.Add("Y")
            Else
                PreparedPara.Values.Add("N")
            End If

            Dim UnitPara As New ReportParameter
            UnitPara.Name = "UnitReq"
            If ChkUnit.Checked = True Then
                UnitPara.Values.Add("Y")
            Else
                UnitPara.Values.Add("N")
            End If

            ' WidthReq mirrors cbWidth, so the report knows which of the two procedures produced
            ' its data.
            Dim Width As New ReportParameter
            Width.Name = "WidthReq"
            If cbWidth.Checked = True Then
                Width.Values.Add("Y")
            Else
                Width.Values.Add("N")
            End If

            Dim RackPara As New ReportParameter
            RackPara.Name = "RackReq"
            If ChkRackNo.Checked = True Then
                RackPara.Values.Add("Y")
            Else
                RackPara.Values.Add("N")
            End If

            ' All fifteen parameters are gathered into one list so they can be set in a single
            ' call after the data source is attached.
            Dim ReportParaCol As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
                ReportParaCol.Add(CompNamePara)
                ReportParaCol.Add(FilterPara)
                ReportParaCol.Add(DateBwPara)
                ReportParaCol.Add(GrnNoDate)
                ReportParaCol.Add(BuyerPara)
                ReportParaCol.Add(DivisionPara)
                ReportParaCol.Add(SamplePara)
                ReportParaCol.Add(IpoPara)
                ReportParaCol.Add(SeasonPara)
                ReportParaCol.Add(HODPara)
                ReportParaCol.Add(FabTypePara)
                ReportParaCol.Add(PreparedPara)
                ReportParaCol.Add(UnitPara)
                ReportParaCol.Add(Width)
                ReportParaCol.Add(RackPara)

                ' Only the first table is bound. The name InventoryDs_InventoryTable must match
                ' the dataset name in the report definition.
                fViewer.ReportViewer1.LocalReport.DataSources.Add _
                    (New ReportDataSource("InventoryDs_InventoryTable", DS.Tables(0)))
                fViewer.ReportViewer1.LocalReport.SetParameters(ReportParaCol)
                fViewer.ShowInTaskbar = True
                fViewer.ReportViewer1.RefreshReport()
                fViewer.Show()

        Catch ex As Exception
            ' Any failure while building the query, fetching data or showing the viewer ends in
            ' this message box, and no viewer is shown.
            MsgBox(ex.Message)
        End Try
    End Function

    'End Report - Wovan Fabric Inventory Report'

    Private Sub lblChallanRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChallanRef.Click
        ChallanRefHelp()
    End Sub

    ''' <summary>
    ''' Restricts the receipt list to the selected company when its Tag is set. On success only the
    ''' Text changes, which matches the challan filter being text-based.
    ''' </summary>
    Private Sub ChallanRefHelp()
        Dim strCondtion As String
        If Val(txtCompany.Tag) <> 0 Then strCondtion = strCondtion & " And company_id = " & Val(txtCompany.Tag)
        Dim objGblSearch As New clsGblSearch
        Dim Rettype As New clsGblSearch.FabricReceiptType
        Rettype = objGblSearch.FabricReceiptHelp(Trim(txtChellanRef.Text), strCondtion, True, "")
        If Rettype.Ret = True Then
            txtChellanRef.Text = Rettype.ChallanRef
        End If
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Buyer()
    End Sub

    ''' <summary>
    ''' Passes the buyer group's Tag, so a chosen group narrows the buyer list, and 0 passes no
    ''' group. If the picker returns Ret False, both fields are left untouched.
    ''' </summary>
    Private Sub Buyer()
        Dim retType As clsGblSearch.BuyerType
        Dim objGblSearch As New clsGblSearch
        retType = objGblSearch.BuyerHelp(Trim(txtBuyer.Text), True, CInt(Val(txtBuyerGrp.Tag)))
        If retType.Ret = False Then
            Exit Sub
        Else
            txtBuyer.Text = retType.Buyer : txtBuyer.Tag = retType.BuyerId
        End If
    End Sub

    Private Sub lblReceived_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReceived.Click
        ReceivedHelp()
    End Sub

    ''' <summary>
    ''' Limits the supplier list to accounts of type F or U. The result is written back without
    ''' checking a Ret flag, so the returned name and Val of its id always replace the field.
    ''' </summary>
    Private Sub ReceivedHelp()
        Dim retType As New clsGblSearch.GenMasterType
        Dim objGblSearch As New clsGblSearch
        Dim strCondtion As String
        strCondtion = strCondtion & " And AccType in ('F','U')"
        retType = objGblSearch.GeneralMaster(strCondtion, "Suppliers", Trim(txtReceivedFrom.Text))
        txtReceivedFrom.Text = Trim(retType.AccName) : txtReceivedFrom.Tag = Val(retType.AccId)
    End Sub

    Private Sub lblsampleType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblsampleType.Click
        SampleHelp()
    End Sub

    ''' <summary>
    ''' Moves the grid to the active row and column 9 before the lookup. Copying the returned sample
    ''' type is wrapped in a Try that discards any error.
    ''' </summary>
    Private Sub SampleHelp()
        'Sample Type :
        Dim objSamle As New clsGblSearch
        Dim SType As New clsGblSearch.SType
        GridDetails.Row = GridDetails.ActiveRow
        GridDetails.Col = 9
        SType = objSamle.SampleTypeMaster(Trim(txtSampleType.Text))
        Try
            txtSampleType.Text = SType.SampleType
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblIpoNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIpoNo.Click
        IPOHelp()
    End Sub

    ''' <summary>
    ''' Lists only open IPOs (Closed='N') for the login company and, when set, the chosen buyer. The
    ''' style goes to Text, which the report filters on, and the IPO number goes to Tag.
    ''' </summary>
    Private Sub IPOHelp()
        Dim objGblSearch As New clsGblSearch
        Dim cond As String = ""
        Dim RetIPONO As New clsGblSearch.IPONO
        If Val(gblCompDet.CompanyId) > 0 Then cond = cond & " and CompanyId=" & Val(gblCompDet.CompanyId)
        If Val(txtBuyer.Tag) > 0 Then cond = cond & " and BuyerID=" & Val(txtBuyer.Tag)
        cond = cond & " and Closed='N'"
        RetIPONO = objGblSearch.IPOHelp(Trim(txtStyle.Text), cond, False, True, True, 3)
        ' Lets pending window messages run after the picker closes and before the boxes are
        ' updated.
        Application.DoEvents()
        If RetIPONO.Ret = True Then
            txtStyle.Text = RetIPONO.Style
            txtStyle.Tag = RetIPONO.Ipono
        End If
    End Sub

    Private Sub lblFabComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFabComp.Click
        FAbCompoHelp()
    End Sub

    ''' <summary>
    ''' Writes the picked composition and its id back without a Ret check. The id feeds the FabComp
    ''' filter.
    ''' </summary>
    Private Sub FAbCompoHelp()
        Dim Content As New clsGblSearch.ContentType
        Dim objGblSearch As New clsGblSearch
        Content = objGblSearch.ContentMaster(Trim(txtfabCompo.Text), True, "F", True)
        txtfabCompo.Text = Content.Content
        txtfabCompo.Tag = Content.ContentId
    End Sub

    Private Sub lblGDNNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGDNNo.Click
        GDNHelp()
    End Sub

    ''' <summary>
    ''' Restricts the issue list to the selected company. On success it stores the GDN number in
    ''' Text and its id in Tag.
    ''' </summary>
    Private Sub GDNHelp()
        Dim strCondtion As String
        If Val(txtCompany.Tag) <> 0 Then strCondtion = strCondtion & " And company_id = " & Val(txtCompany.Tag)
        Dim objGblSearch As New clsGblSearch
        Dim Rettype As New clsGblSearch.FabricIssueType
        Rettype = objGblSearch.FabricIssueHelp(Trim(txtGDNNo.Text), strCondtion, True)
        If Rettype.Ret = True Then
            txtGDNNo.Text = Trim(Rettype.Gdn_no)
            txtGDNNo.Tag = Val(Rettype.FabricIssue_id)
        End If
    End Sub

    ''' <summary>
    ''' Copies the login company into txtCompany, so its Tag drives the company filter and the
    ''' challan and GDN lookups. Both panels start hidden, and the issue panel is shown later by a
    ''' grid double-click.
    ''' </summary>
    Private Sub FabricGRNReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        pnlIssueQty.Visible = False
        pnlImage.Visible = False
        Clear()
    End Sub

    ''' <summary>
    ''' Clicks on either label open the same fabric quality picker.
    ''' </summary>
    Private Sub lblFabricType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFabricType.Click, _
        Label7.Click
        FabricTypeHelp()
    End Sub

    Private Sub FabricTypeHelp()
        Dim ItemType As New clsGblSearch.ItemType
        Dim objGblSearch As New clsGblSearch
        ' The id returned here becomes the Fabric_Type filter value in the report query.
        ItemType = objGblSearch.ItemTypeMaster(Trim(txtFabricQuality.Text), True, "F", True)
        txtFabricQuality.Text = ItemType.ItemType
        txtFabricQuality.Tag = ItemType.TypeId
    End Sub

    Private Sub lblGSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGSM.Click
        GSM()
    End Sub

    ''' <summary>
    ''' Starts the GSM search from an empty string rather than the typed value. Only a successful
    ''' pick replaces txtGsm.
    ''' </summary>
    Private Sub GSM()
        Dim objGblSearch As New clsGblSearch
        Dim Strcond As String
        Dim Ret As New clsGblSearch.ItemCodeType
        Ret = objGblSearch.GSMFabMasterHelp(Trim(""), Strcond, True, 5, "O")
        If Ret.Ret = True Then
            txtGsm.Text = Ret.GSM
        End If
    End Sub

    Private Sub lblWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWidth.Click
        WidthHelp()
    End Sub

    ''' <summary>
    ''' Width and color share FabRecWidthcolorHelp. The two helpers differ only in the third
    ''' argument and in which returned field they copy.
    ''' </summary>
    Private Sub WidthHelp()
        Dim objGblSearch As New clsGblSearch
        Dim Ret As New clsGblSearch.FabricReceiptType
        Ret = objGblSearch.FabRecWidthcolorHelp(Trim(txtWidth.Text), True, True, 0)
        If Ret.Ret = True Then
            txtWidth.Text = Ret.Width
        End If
    End Sub

    Private Sub lblColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor.Click
        ColorHelp()
    End Sub

    Private Sub ColorHelp()
        Dim objGblSearch As New clsGblSearch
        Dim Ret As New clsGblSearch.FabricReceiptType
        Ret = objGblSearch.FabRecWidthcolorHelp(Trim(txtColor.Text), True, False, 0)
        If Ret.Ret = True Then
            txtColor.Text = Ret.Color
        End If
    End Sub

    Private Sub lblDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDivision.Click
        Division()
    End Sub

    ''' <summary>
    ''' Writes back the picked division and its id without checking any return flag.
    ''' </summary>
    Private Sub Division()
        Dim objGblSearch As New clsGblSearch
        Dim DivisionType As New clsGblSearch.DivisionType
        DivisionType = objGblSearch.DivisionMaster(Trim(txtDivision.Text))
        txtDivision.Text = DivisionType.Division
        txtDivision.Tag = DivisionType.DivId
    End Sub

    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Season()
    End Sub

    ''' <summary>
    ''' Writes back the picked season and its id without checking any return flag.
    ''' </summary>
    Private Sub Season()
        Dim objGblSearch As New clsGblSearch
        Dim SeasonType As New clsGblSearch.SeasonType
        SeasonType = objGblSearch.SeasonMaster(Trim(txtSeason.Text))
        txtSeason.Text = SeasonType.Season
        txtSeason.Tag = SeasonType.SeasonId
    End Sub

    Private Sub lblBuyerGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyerGrp.Click
        BuyerGroup()
    End Sub

    ''' <summary>
    ''' Uses the buyer picker with group 0. The id lands in txtBuyerGrp.Tag, which filters
    ''' fd.BuyerGrp and narrows the list that Buyer shows.
    ''' </summary>
    Private Sub BuyerGroup()
        Dim retType As clsGblSearch.BuyerType
        Dim objGblSearch As New clsGblSearch
        retType = objGblSearch.BuyerHelp(Trim(txtBuyerGrp.Text), True, 0)
        txtBuyerGrp.Text = retType.Buyer : txtBuyerGrp.Tag = retType.BuyerId
    End Sub

    ''' <summary>
    ''' Acts only on the issued-quantity column. It reads the GRN detail id from column 1 and the
    ''' GRN id from column 8 of the active row's cell tags. The panel is shown even when both ids
    ''' are 0, but then nothing is loaded into it.
    ''' </summary>
    Private Sub GridDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles GridDetails.DblClick
        With GridDetails
            Select Case .ActiveCol
                Case ColIssuedQty
                    .Row = .ActiveRow
                    Dim GrnDetId As Long, GrnId As Long
                    .Col = 1 : GrnDetId = Val(.CellTag)
                    .Col = 8 : GrnId = Val(.CellTag)
                    pnlIssueQty.Visible = True
                    If GrnDetId = 0 And GrnId = 0 Then Exit Sub
                    RetriveIssue_Edit(GrnDetId, GrnId)
            End Select
        End With
    End Sub
End Class
