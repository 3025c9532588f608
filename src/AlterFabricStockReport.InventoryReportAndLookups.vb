Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Math
Imports Target.WovenServ
Imports Microsoft.Reporting.WinForms
Partial Public Class AlterFabricStockReport
    Inherits System.Windows.Forms.Form

#Region "Report"
    ''' <summary>
    ''' Builds a filter string and a subtitle from the form's inputs, runs one of two stored
    ''' procedures through the web service, and opens the result in an RDLC viewer. Id filters read
    ''' the Tag that a lookup stored, so an empty or cleared Tag gives 0 through Val and that filter
    ''' is skipped. Text filters read the box text directly.
    ''' </summary>
    Private Function InventoryReport()
        Try
            Dim objWSr As New WovenService

            Dim objParamWSr As New SqlParameter
            Dim objHavingParamWSr As New SqlParameter
            Dim strHaving As String = ""
            Dim strsubTitle As String = "", strcond As String
            ' Each fragment starts with " and " and they are added in this order. When the company
            ' Tag is 0, strcond starts as Nothing, and VB string concatenation treats that as
            ' empty.
            If Val(txtCompany.Tag) <> 0 Then strcond = " and fh.Company_id= " & Val(txtCompany.Tag)
            ' Single quotes are doubled before quoting, so AB'C becomes 'AB''C'. The challan part
            ' is the only subtitle entry without a leading " ,", so a subtitle with no challan
            ' starts with " ,Buyer : ..." or whichever filter comes next.
            If Trim(txtChellanRef.Text) <> "" Then strcond = strcond & " and fh.ChallanRef= '" & Replace(Trim(txtChellanRef.Text), "'", "''") & "'" : strsubTitle = strsubTitle & " Supplier Challan No : " & Trim(txtChellanRef.Text)
            If Val(txtBuyer.Tag) <> 0 Then strcond = strcond & " and fd.BuyerId= " & Val(txtBuyer.Tag) : strsubTitle = strsubTitle & " ,Buyer : " & Trim(txtBuyer.Text)
            If Val(txtBuyerGrp.Tag) <> 0 Then strcond = strcond & " and fd.BuyerGrp= " & Val(txtBuyerGrp.Tag)
            If Val(txtReceivedFrom.Tag) <> 0 Then strcond = strcond & " and fh.SupplierId = " & Val(txtReceivedFrom.Tag) : strsubTitle = strsubTitle & " ,Received From  : " & Trim(txtReceivedFrom.Text)
            If Trim(txtSampleType.Text) <> "" Then strcond = strcond & " and fd.Sample_Type= '" & Replace(Trim(txtSampleType.Text), "'", "''") & "'" : strsubTitle = strsubTitle & " ,Sample : " & Trim(txtSampleType.Text)
            If Trim(txtStyle.Text) <> "" Then strcond = strcond & " and fd.Style = '" & Replace(Trim(txtStyle.Text), "'", "''") & "'" : strsubTitle = strsubTitle & " ,Style : " & Trim(txtStyle.Text)
            If Val(txtFabricQuality.Tag) <> 0 Then strcond = strcond & " and fd.Fabric_Type= " & Val(txtFabricQuality.Tag) : strsubTitle = strsubTitle & " ,Fabric Quality : " & Trim(txtFabricQuality.Text)
            If Val(txtfabCompo.Tag) <> 0 Then strcond = strcond & "  and FabComp= " & Val(txtfabCompo.Tag) : strsubTitle = strsubTitle & " ,Fabric Composition : " & Trim(txtfabCompo.Text)
            ' GSM and width are matched on Val of the typed text, because the GSM and Width
            ' lookups fill only Text and never Tag. A value such as "120abc" filters on 120.
            If Val(txtGsm.Text) <> 0 Then strcond = strcond & "  and GSM=" & Val(txtGsm.Text) : strsubTitle = strsubTitle & " ,GSM : " & Trim(txtGsm.Text)
            If Val(txtWidth.Text) <> 0 Then strcond = strcond & "  and Width=" & Val(txtWidth.Text) : strsubTitle = strsubTitle & " ,Width : " & Trim(txtWidth.Text)
            If Trim(txtColor.Text) <> "" Then strcond = strcond & " and Color = '" & Replace(Trim(txtColor.Text), "'", "''") & "'" : strsubTitle = strsubTitle & " ,color : " & Trim(txtColor.Text)
            If Val(txtDivision.Tag) <> 0 Then strcond = strcond & " and fd.DivisionId= " & Val(txtDivision.Tag) : strsubTitle = strsubTitle & " ,Division : " & Trim(txtDivision.Text)
            If Val(txtSeason.Tag) <> 0 Then strcond = strcond & " and fd.Seasonid= " & Trim(txtSeason.Tag) : strsubTitle = strsubTitle & " ,Season : " & Trim(txtSeason.Text)
            ' Any index other than 0 adds an exact match on fd.FabricTypeNew against the selected
            ' item's text, including index 1, which also picks the 12 month rule below.
            If CmbFabricType.SelectedIndex <> 0 Then strcond = strcond & " and fd.FabricTypeNew= '" & Replace(Trim(CmbFabricType.SelectedItem).ToString, "'", "''") & "'" : strsubTitle = strsubTitle & " ,Fabric Type : " & Trim(CmbFabricType.SelectedItem).ToString
            ' Only one of three date rules applies. Index 0 keeps receipts dated on or before the
            ' From date minus 6 months, and index 1 keeps receipts on or before the From date
            ' minus 12 months. Any other index uses a From to To range. Style 103 parses the
            ' picker text as day/month/year, so a From date in July gives a 6 month cut-off in
            ' January.
            If CmbFabricType.SelectedIndex = 0 Then
                strcond = strcond & " and fh.Receiveddate <=  DATEADD(month,-6,convert(datetime,'" & dtpFromDate.Text & "',103)) "
            ElseIf CmbFabricType.SelectedIndex = 1 Then
                strcond = strcond & " and convert(varchar(10),fh.Receiveddate,112) <= DATEADD(month,-12,convert(datetime,'" & dtpFromDate.Text & "',103)) "
            Else
                ' Style 112 turns the received date into eight-digit year-month-day text, so
                ' BETWEEN compares strings. It orders correctly only when DtToYMD yields the same
                ' form for both bounds.
                strcond = strcond & " and convert(varchar(10),fh.Receiveddate,112) between '" & DtToYMD(dtpFromDate.Text) & "' and '" & DtToYMD(dtpToDate.Text) & "'"
            End If

            ' The stock filter follows the procedure chosen below. In width mode each row's
            ' balance is tested in the WHERE text. Otherwise the balance is summed and tested in a
            ' separate HAVING string. When neither radio button is checked, no stock condition is
            ' added in either mode.
            If cbWidth.Checked = True Then
                If rbStockItem.Checked = True Then
                    strcond = strcond + " and (fd.Qty_Received-updateIssQty) > 0 "
                ElseIf rbNonStock.Checked = True Then
                    strcond = strcond + " and (fd.Qty_Received-updateIssQty) = 0 "
                End If
            Else
                If rbStockItem.Checked = True Then
                    strHaving = " having sum(fd.Qty_Received-updateIssQty) > 0 "
                ElseIf rbNonStock.Checked = True Then
                    strHaving = " having sum(fd.Qty_Received-updateIssQty) = 0 "
                End If
            End If

            ' The whole condition travels as one string parameter, so the procedure receives SQL
            ' text rather than typed values.
            objParamWSr.ParameterName = "@Strcond"
            objParamWSr.DbType = DbType.String
            objParamWSr.Value = strcond

            objHavingParamWSr.ParameterName = "@Having"
            objHavingParamWSr.DbType = DbType.String
            objHavingParamWSr.Value = strHaving


            Dim strXMLWSr As String
            ' Width mode sends one parameter to the width-aware procedure. The other mode sends
            ' two, adding @Having, because only the except-width procedure takes it.
            If cbWidth.Checked = True Then
                Dim PWsr(0) As SqlParameter
                PWsr(0) = objParamWSr
                strXMLWSr = objWSr.FillDatasetFromProcedure("uspFabricInventoryReport", PWsr).OuterXml
            Else
                Dim PWsr(1) As SqlParameter
                PWsr(0) = objParamWSr
                PWsr(1) = objHavingParamWSr
                strXMLWSr = objWSr.FillDatasetFromProcedure("uspFabricInventoryExceptWidthReport", PWsr).OuterXml
            End If
            DS = GetDataSet(strXMLWSr, "")
            ' Each empty case shows a message and resets the grid by setting 0 rows and then 16.
            ' That clears old results and leaves 16 blank rows.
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
            End If

            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record not found", MsgBoxStyle.Critical, Me.Text)
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 16
                Exit Function
            End If

            Dim objReport As New frmRDLCReportViewer
            ' The .rdlc file is loaded from an RDLC folder next to the executable. A missing file
            ' surfaces as an exception that the Catch shows.
            Dim Reppath As String = Application.StartupPath + "\RDLC\FabiReport.rdlc"
            objReport.ReportViewer1.LocalReport.ReportPath = Reppath


            Dim param1WSr As New ReportParameter
            param1WSr.Name = "CompanyName"
            param1WSr.Values.Add(Trim(gblCompDet.Company))

            Dim param2WSr As New ReportParameter
            param2WSr.Name = "Filter"
            param2WSr.Values.Add(strsubTitle)

            Dim param7dateWSr As New ReportParameter
            param7dateWSr.Name = "DateBw"
            ' The date line is always built from both pickers, even in the 6 and 12 month modes,
            ' which use only the From date.
            param7dateWSr.Values.Add("Supplier Challan Date From " & dtpFromDate.Text & " to " & dtpToDate.Text)

            ' Each Y/N flag mirrors one checkbox, the same ones ColHide_UnHide uses to hide grid
            ' columns. The printed layout therefore matches the on-screen column choice.
            Dim GRNNoDateReq As New ReportParameter
            GRNNoDateReq.Name = "GRNNoDateReq"
            If ChkGRNNo_Date.Checked = True Then GRNNoDateReq.Values.Add("Y") Else GRNNoDateReq.Values.Add("N")

            Dim BuyerReq As New ReportParameter
            BuyerReq.Name = "BuyerReq"
            If ChkBuyer.Checked = True Then BuyerReq.Values.Add("Y") Else BuyerReq.Values.Add("N")
            Dim DivisionReq As New ReportParameter
            DivisionReq.Name = "DivisionReq"
            If ChkDivision.Checked = True Then DivisionReq.Values.Add("Y") Else DivisionReq.Values.Add("N")
            Dim SampleReq As New ReportParameter
            SampleReq.Name = "SampleReq"
            If ChkSampleType.Checked = True Then SampleReq.Values.Add("Y") Else SampleReq.Values.Add("N")
            Dim IpoReq As New ReportParameter
            IpoReq.Name = "IpoReq"
            If ChkIPO_Style.Checked = True Then IpoReq.Values.Add("Y") Else IpoReq.Values.Add("N")
            Dim SeasonReq As New ReportParameter
            SeasonReq.Name = "SeasonReq"
            If ChkSeason.Checked = True Then SeasonReq.Values.Add("Y") Else SeasonReq.Values.Add("N")
            Dim HODReq As New ReportParameter
            HODReq.Name = "HODReq"
            If ChkHOD.Checked = True Then HODReq.Values.Add("Y") Else HODReq.Values.Add("N")
            Dim FabTypeReq As New ReportParameter
            FabTypeReq.Name = "FabTypeReq"
            If ChkFabricType.Checked = True Then FabTypeReq.Values.Add("Y") Else FabTypeReq.Values.Add("N")
            Dim PreparedReq As New ReportParameter
            PreparedReq.Name = "PreparedReq"
            If ChkPreparedBy.Checked = True Then PreparedReq.Values.Add("Y") Else PreparedReq.Values.Add("N")
            Dim UnitReq As New ReportParameter
            UnitReq.Name = "UnitReq"
            If ChkUnit.Checked = True Then UnitReq.Values.Add("Y") Else UnitReq.Values.Add("N")
            Dim WidthReq As New ReportParameter
            WidthReq.Name = "WidthReq"
            If cbWidth.Checked = True Then WidthReq.Values.Add("Y") Else WidthReq.Values.Add("N")
            Dim RackReq As New ReportParameter
            RackReq.Name = "RackReq"
            If ChkRackNo.Checked = True Then RackReq.Values.Add("Y") Else RackReq.Values.Add("N")

            ' The caption follows the same rule as Label15 in CmbFabricType_SelectedIndexChanged:
            ' index 0 gives 6 months and anything else gives 12.
            Dim DA As New ReportParameter
            DA.Name = "DA"
            If CmbFabricType.SelectedIndex = 0 Then
                DA.Values.Add("Fabric Stock for more than 6 month on")
            Else
                DA.Values.Add("Fabric Stock for more than 12 month on")
            End If

            Dim paramLstWSr As New List(Of ReportParameter)
            paramLstWSr.Add(param1WSr)
            paramLstWSr.Add(param2WSr)
            paramLstWSr.Add(param7dateWSr)

            paramLstWSr.Add(GRNNoDateReq)
            paramLstWSr.Add(BuyerReq)
            paramLstWSr.Add(DivisionReq)
            paramLstWSr.Add(SampleReq)
            paramLstWSr.Add(IpoReq)
            paramLstWSr.Add(SeasonReq)

            paramLstWSr.Add(HODReq)
            paramLstWSr.Add(FabTypeReq)
            paramLstWSr.Add(PreparedReq)
            paramLstWSr.Add(UnitReq)
            paramLstWSr.Add(WidthReq)
            paramLstWSr.Add(RackReq)
            paramLstWSr.Add(DA)


            ' The data source name must equal the dataset name inside FabiReport.rdlc, or the
            ' report cannot bind the table.
            objReport.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("InventoryDs_InventoryTable", DS.Tables(0))) 'binds dataset with designed rdlc table
            ' Every parameter name must be declared in the .rdlc. SetParameters throws on an
            ' unknown name, and the Catch turns that into a message box.
            objReport.ReportViewer1.LocalReport.SetParameters(paramLstWSr)
            objReport.ShowInTaskbar = True
            objReport.ReportViewer1.RefreshReport()
            objReport.Show()
        Catch ex As Exception
            ' Any failure here, from the service, parsing or report setup, becomes a message, and
            ' no viewer is shown.
            MsgBox(ex.Message)
        End Try
    End Function
#End Region

#Region "HELP"
    Private Sub lblChallanRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblChallanRef.Click
        ChallanRefHelp()
    End Sub
    ''' <summary>
    ''' The lookup is limited to the form's company when its Tag is non-zero. Only the challan text
    ''' is taken back, and InventoryReport filters on that text.
    ''' </summary>
    Private Sub ChallanRefHelp()
        Dim strCondition As String
        Dim objGblSearch As clsGblSearch
        Dim strSearch As clsGblSearch.FabricReceiptType
        If Val(txtCompany.Tag) <> 0 Then strCondition = strCondition & " And company_id = " & Val(txtCompany.Tag)
        objGblSearch = New clsGblSearch
        strSearch = New clsGblSearch.FabricReceiptType

        strSearch = objGblSearch.FabricReceiptHelp(Trim(txtChellanRef.Text), strCondition, True, "")
        If strSearch.Ret = True Then
            txtChellanRef.Text = strSearch.ChallanRef
        End If
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Buyer()
    End Sub
    ''' <summary>
    ''' The buyer group Tag is passed to the lookup, so a chosen group is sent along, or 0 when none
    ''' is set. A cancelled lookup, with Ret False, keeps the old text and Tag.
    ''' </summary>
    Private Sub Buyer()
        Dim objGblSearch As New clsGblSearch
        Dim strSearch As clsGblSearch.BuyerType
        strSearch = objGblSearch.BuyerHelp(Trim(txtBuyer.Text), True, Val(txtBuyerGrp.Tag))
        If strSearch.Ret = False Then Exit Sub
        txtBuyer.Text = strSearch.Buyer
        txtBuyer.Tag = strSearch.BuyerId
    End Sub

    Private Sub lblReceived_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReceived.Click
        ReceivedHelp()
    End Sub
    ''' <summary>
    ''' strSearch starts as Nothing, so += yields just the AccType condition. The result is written
    ''' without a return flag check, so whatever GeneralMaster returns replaces both the text and
    ''' the Tag.
    ''' </summary>
    Private Sub ReceivedHelp()
        Dim objSearch As New clsGblSearch
        Dim ObjGenSearch As New clsGblSearch.GenMasterType
        Dim strSearch As String
        strSearch += " And AccType in ('F','U')"
        ObjGenSearch = objSearch.GeneralMaster(strSearch, "Suppliers", Trim(txtReceivedFrom.Text))
        txtReceivedFrom.Text = Trim(ObjGenSearch.AccName)
        txtReceivedFrom.Tag = Val(ObjGenSearch.AccId)
    End Sub

    Private Sub lblsampleType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblsampleType.Click
        SampleHelp()
    End Sub
    ''' <summary>
    ''' The grid's current cell is moved to column 9 of the active row before the lookup. The chosen
    ''' sample type goes only into txtSampleType.
    ''' </summary>
    Private Sub SampleHelp()
        Dim objGblSearch As clsGblSearch
        Dim strSearch As New clsGblSearch.SType
        objGblSearch = New clsGblSearch
        GridDetails.Row = GridDetails.ActiveRow
        GridDetails.Col = 9
        strSearch = objGblSearch.SampleTypeMaster(Trim(txtSampleType.Text))
        ' An exception from reading the result is swallowed, and the box keeps its previous text.
        Try
            txtSampleType.Text = strSearch.SampleType
        Catch ex As Exception
        End Try

    End Sub

    Private Sub lblIpoNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIpoNo.Click
        IPOHelp()
    End Sub
    ''' <summary>
    ''' The IPO lookup is narrowed to the global company, to the chosen buyer when one is set, and
    ''' to IPOs with Closed='N'.
    ''' </summary>
    Private Sub IPOHelp()
        Dim objGBLSearch As New clsGblSearch, strCondition As String = ""
        Dim strSearch As clsGblSearch.IPONO
        strSearch = New clsGblSearch.IPONO

        If Val(gblCompDet.CompanyId) > 0 Then strCondition = strCondition & " and CompanyId=" & Val(gblCompDet.CompanyId)
        If Val(txtBuyer.Tag) > 0 Then strCondition += " and BuyerID=" & Val(txtBuyer.Tag)
        strCondition += " and Closed='N'"
        strSearch = objGBLSearch.IPOHelp(Trim(txtStyle.Text), strCondition, False, True, True, 3)
        ' Pending window messages are processed after the lookup dialog returns, before the result
        ' is written back.
        Application.DoEvents()
        If strSearch.Ret = True Then
            txtStyle.Text = strSearch.Style
            ' The Tag receives the IPO number, but InventoryReport filters on the style text only.
            txtStyle.Tag = strSearch.Ipono
        End If
    End Sub

    Private Sub lblFabComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFabComp.Click
        FAbCompoHelp()
    End Sub
    ''' <summary>
    ''' The result is written without checking a return flag, so both the text and the composition
    ''' id that InventoryReport filters on come straight from ContentMaster.
    ''' </summary>
    Private Sub FAbCompoHelp()
        Dim objGblSearch As clsGblSearch
        Dim objSearch As New clsGblSearch.ContentType
        objGblSearch = New clsGblSearch
        objSearch = objGblSearch.ContentMaster(Trim(txtfabCompo.Text), True, "F", True)

        txtfabCompo.Text = objSearch.Content
        txtfabCompo.Tag = objSearch.ContentId
    End Sub

    Private Sub lblGDNNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGDNNo.Click
        GDNHelp()
    End Sub
    ''' <summary>
    ''' The GDN number text and the issue id Tag are set only when the lookup reports success, and
    ''' the search is limited to the form's company when one is set.
    ''' </summary>
    Private Sub GDNHelp()
        Dim objGblSearch As clsGblSearch
        Dim strCondition As String
        Dim strSearch As clsGblSearch.FabricIssueType
        If Val(txtCompany.Tag) <> 0 Then strCondition = strCondition & " And company_id = " & Val(txtCompany.Tag)
        objGblSearch = New clsGblSearch
        strSearch = New clsGblSearch.FabricIssueType
        strSearch = objGblSearch.FabricIssueHelp(Trim(txtGDNNo.Text), strCondition, True)
        If strSearch.Ret = True Then
            txtGDNNo.Text = Trim(strSearch.Gdn_no)
            txtGDNNo.Tag = Val(strSearch.FabricIssue_id)
        End If
    End Sub
#End Region

#Region "Validate"
    ''' <summary>
    ''' Both branches take the company from gblCompDet, so InventoryReport always filters by that
    ''' company when its id is non-zero. A form whose Tag is "AlertFabric" also calls View after
    ''' Clear.
    ''' </summary>
    Private Sub FabricGRNReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Tag = "AlertFabric" Then
            txtCompany.Text = Trim(gblCompDet.Company)
            txtCompany.Tag = Val(gblCompDet.CompanyId)
            pnlIssueQty.Visible = False
            pnlImage.Visible = False
            Clear()
            View()
        Else
            txtCompany.Text = Trim(gblCompDet.Company)
            txtCompany.Tag = Val(gblCompDet.CompanyId)
            pnlIssueQty.Visible = False
            pnlImage.Visible = False
            Clear()
        End If
    End Sub

    Private Sub lblFabricType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFabricType.Click, Label7.Click
        FabricTypeHelp()
    End Sub
    ''' <summary>
    ''' Reached from lblFabricType, Label7 and the txtFabricQuality key handler. The Tag receives
    ''' the type id that InventoryReport uses for the fabric quality filter.
    ''' </summary>
    Private Sub FabricTypeHelp()
        Dim objGblSearch As clsGblSearch
        Dim strSearch As New clsGblSearch.ItemType
        objGblSearch = New clsGblSearch
        strSearch = objGblSearch.ItemTypeMaster(Trim(txtFabricQuality.Text), True, "F", True)
        txtFabricQuality.Text = strSearch.ItemType
        txtFabricQuality.Tag = strSearch.TypeId
    End Sub

    Private Sub lblGSM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGSM.Click
        GSM()
    End Sub
    ''' <summary>
    ''' The search text is empty and strcond is Nothing, so the lookup opens unfiltered. Only the
    ''' GSM text is set, and InventoryReport reads it with Val.
    ''' </summary>
    Private Sub GSM()
        Dim objGBLSearch As New clsGblSearch
        Dim strcond As String
        Dim strSearch As New clsGblSearch.ItemCodeType
        strSearch = objGBLSearch.GSMFabMasterHelp(Trim(""), strcond, True, 5, "O")
        If strSearch.Ret = True Then txtGsm.Text = strSearch.GSM
    End Sub

    Private Sub lblWidth_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        WidthHelp()
    End Sub
    ''' <summary>
    ''' WidthHelp and ColorHelp share FabRecWidthcolorHelp. Its third argument is True here and
    ''' False in ColorHelp, and each handler reads back only its own field, Width or Color.
    ''' </summary>
    Private Sub WidthHelp()
        Dim objGBLSearch As New clsGblSearch
        Dim strSearch As New clsGblSearch.FabricReceiptType
        strSearch = objGBLSearch.FabRecWidthcolorHelp(Trim(txtWidth.Text), True, True, 0)
        If strSearch.Ret = True Then txtWidth.Text = strSearch.Width
    End Sub

    Private Sub lblColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblColor.Click
        ColorHelp()
    End Sub
    Private Sub ColorHelp()
        Dim objGBLSearch As New clsGblSearch
        Dim strSearch As New clsGblSearch.FabricReceiptType
        strSearch = objGBLSearch.FabRecWidthcolorHelp(Trim(txtColor.Text), True, False, 0)
        If strSearch.Ret = True Then txtColor.Text = strSearch.Color
    End Sub

    Private Sub lblDivision_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDivision.Click
        Division()
    End Sub
    ''' <summary>
    ''' Division, Season and BuyerGroup write the lookup result back without a return flag check,
    ''' replacing both the text and the Tag that InventoryReport filters on.
    ''' </summary>
    Private Sub Division()
        Dim objGBLSearch As New clsGblSearch
        Dim strSearch As New clsGblSearch.DivisionType
        strSearch = objGBLSearch.DivisionMaster(Trim(txtDivision.Text))
        txtDivision.Text = strSearch.Division
        txtDivision.Tag = strSearch.DivId
    End Sub

    Private Sub lblSeason_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Season()
    End Sub
    Private Sub Season()
        Dim objGblSearch As clsGblSearch
        Dim strSearch As New clsGblSearch.SeasonType
        objGblSearch = New clsGblSearch
        strSearch = objGblSearch.SeasonMaster(Trim(txtSeason.Text))
        txtSeason.Text = strSearch.Season
        txtSeason.Tag = strSearch.SeasonId
    End Sub

    Private Sub lblBuyerGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyerGrp.Click
        BuyerGroup()
    End Sub
    Private Sub BuyerGroup()
        Dim objGblSearch As New clsGblSearch
        Dim strSearch As clsGblSearch.BuyerType
        ' The buyer list is searched with 0 as its third argument, whereas Buyer passes the chosen
        ' group id. The picked buyer's id becomes the group filter id.
        strSearch = objGblSearch.BuyerHelp(Trim(txtBuyerGrp.Text), True, 0)
        txtBuyerGrp.Text = strSearch.Buyer
        txtBuyerGrp.Tag = strSearch.BuyerId
    End Sub

    ''' <summary>
    ''' Only a double-click in the issued quantity column acts. The receipt detail id comes from
    ''' column 1's cell tag and the receipt id from column 8's, and RetriveIssue_Edit uses the first
    ''' in width mode and the second otherwise.
    ''' </summary>
    Private Sub GridDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles GridDetails.DblClick
        With GridDetails
            Select Case .ActiveCol
                Case ColIssuedQty
                    .Row = .ActiveRow
                    .Col = 1
                    Dim GRNId As Int64 = Val(.CellTag)

                    .Col = 8
                    Dim Id As Int64 = Val(.CellTag)
                    ' The panel is shown before the id check. When both ids are 0 it stays visible
                    ' with whatever it held before, because RetriveIssue_Edit only ever hides it.
                    pnlIssueQty.Visible = True
                    If GRNId = 0 And Id = 0 Then Exit Sub
                    RetriveIssue_Edit(GRNId, Id)
            End Select
        End With
    End Sub
#End Region
End Class
