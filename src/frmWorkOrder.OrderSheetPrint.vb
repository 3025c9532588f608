' Lets the user pick an IPO for a factory order sheet, records history entries, and prints the
' sheet as an RDLC local report. IPOList passes the current company, buyer and operation into a
' search helper. It copies the chosen IPO's header into the form and, for a new sheet, loads its
' lines and latest dates before moving the form from header entry to detail entry.
' IssueOrderSheetFormat1_Print calls five stored procedures through the web service for the sheet
' and each instruction block. It writes the style picture to StyleImage.jpeg in the startup
' folder, then builds report parameters, binds the five tables and shows the viewer. The shared
' state is OpType, the ID values kept in the text boxes' Tag, the global company details, and that
' picture file.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Xml
Imports System.Web
Imports System.Drawing.Imaging
Imports Microsoft.Reporting.WinForms

Partial Public Class frmWorkOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the IPO search, filtered by the form's current company, buyer and operation, and loads
    ''' the picked IPO into the form.
    ''' </summary>
    Private Sub IPOList()

        Dim cls As New clsGblSearch
        ' Wclause starts as Nothing, and VB treats Nothing as empty text when concatenating, so
        ' the fragments join correctly whichever filters apply; each fragment begins with " And "
        ' for that reason.
        Dim Wclause As String
        Dim ipodet As clsGblSearch.IPOsOnly

        ' Tag holds the selected ID; an empty Tag gives Val 0, so no company or buyer filter is
        ' added until one is chosen.
        If Val(txtCompany.Tag) <> 0 Then Wclause = " And C.CompanyID=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) <> 0 Then Wclause = Wclause & " And B.BuyerID=" & Val(txtBuyer.Tag)
        Wclause = Wclause & " And Assorted = 'Y'"
        ' A new sheet may only use IPOs with quantity still open, e.g. AssortQty 500 and WDQty 300
        ' leaves 200 and passes; other operations need IPOs that already have WDQty.
        If OpType = "New" Then
            Wclause = Wclause & " And AssortQty - WDQty > 0 "
        Else
            Wclause = Wclause & " And WDQty > 0 "
        End If

        ' The IPO number typed so far seeds the search; the flags and 0 are passed through
        ' unchanged.
        ipodet = cls.IPONOHelpOnly(Trim(txtIpoNo.Text), Wclause, True, True, True, 0)


        ' When the search returns no pick, the form is left exactly as it was.
        If Not ipodet.Ret Then Exit Sub

        txtIpoNo.Text = Val(ipodet.IPONO)
        txtSeason.Text = Trim(ipodet.Season)
        txtSeason.Tag = Val(ipodet.SeasonID)

        txtGarment.Text = Trim(ipodet.Garment)
        txtGarment.Tag = Val(ipodet.GarmentID)

        txtStyle.Text = Trim(ipodet.StyleNo)
        txtBuyer.Text = Trim(ipodet.Buyer)
        txtBuyer.Tag = Val(ipodet.BuyerId)
        txtCompany.Text = Trim(ipodet.Company)
        ' Company Tag is stored as trimmed text while the other Tags use Val; the filter above
        ' reads it back through Val, so both forms give the same ID.
        txtCompany.Tag = Trim(ipodet.CompanyID)

        ' The factory price validation runs only when CostNoValidation returns True, and its
        ' failure stops here before the price is loaded; otherwise the price is loaded without it.
        If CostNoValidation() = True Then
            If ReteriveFactoryPriceValidation() = False Then Exit Sub
        End If
        ReteriveFactoryPrice()

        ' Only a new sheet loads the IPO's lines, default dates and the switch to detail entry.
        If OpType = "New" Then
            RetrieveForNew(Val(txtIpoNo.Text))
            Try
                Dim DSDDt As DataSet = New DataSet

                ' MAX across all order lines gives the latest factory delivery and ship dates,
                ' formatted by SQL Server style 103 as day/month/year text; with no lines MAX is
                ' NULL and ToString gives empty text.
                DSDDt = ExecuateQuery("Select Convert(Varchar(10),Max(FacDelDt),103) as DelDt,Convert(Varchar(10),Max(Shipdt),103) as Shipdt from tblOrderDtl where Ipono=" & Val(txtIpoNo.Text))

                If DSDDt.Tables.Count <> 0 Then
                    If DSDDt.Tables(0).Rows.Count <> 0 Then
                        Dim DRD As DataRow
                        DRD = DSDDt.Tables(0).Rows(0)

                        txtDelDate.Text = Trim(DRD.Item(0).ToString)
                        DateTimePickerShipdate.Text = Trim(DRD.Item(1).ToString)

                        DRD = Nothing
                    End If
                End If

            Catch ex As Exception

            End Try

            ' Details open and the header locks, so the IPO cannot change after its lines were
            ' loaded.
            Ena_Det(True)
            Ena_Head(False)
        End If


        cls = Nothing
        ipodet = Nothing

    End Sub

    ''' <summary>
    ''' CheckNumber decides from the current text and the key whether to set Handled; True drops the
    ''' keystroke, keeping the box numeric.
    ''' </summary>
    Private Sub txtCostPerPcs_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCostPerPcs.KeyPress
        Dim clsGblSearch As New clsGblSearch
        e.Handled = clsGblSearch.CheckNumber(txtCostPerPcs.Text, 3, e)
    End Sub

    ''' <summary>
    ''' Fills the shared History_* values and then calls SaveHistory, which reads them, so they must
    ''' all be set before that call; form ID 36 is fixed for this form.
    ''' </summary>
    Private Sub HistorySave(ByVal reason As String)
        History_Form_Id = 36
        History_Transaction_Comments = "FOS No : " & Trim(txtWoNo.Text) & ",Fos Dt : " & Trim(txtWoDate.Text) & " Style : " & Trim(txtStyle.Text) & ",Buyer : " & Trim(txtBuyer.Text)
        History_Transaction_Type = OpType
        ' The track-changes text entered through the label is cut to 200 characters; a Tag never
        ' set becomes empty text.
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        History_Reason = reason
        SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(sender As Object, e As EventArgs) Handles LabelTrackChanges.Click
        ' InputBox returns empty text on Cancel, which replaces any text entered earlier.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

    ''' <summary>
    ''' Builds the factory order sheet report for the current IPO and work order and shows it in a
    ''' non-modal viewer; any failure is reported in a message box.
    ''' </summary>
    Private Sub IssueOrderSheetFormat1_Print()

        Dim DSIssueItems As New DataSet
        Dim DSPackingIns As New DataSet
        Dim DSProdProcess As New DataSet
        Dim DSSpecialIns As New DataSet
        Dim DSTermsAndCond As New DataSet
        Dim ObjReportparam As List(Of ReportParameter)
        Dim BoolTermsAndCond As Boolean = False
        Dim BoolProdProcess As Boolean = False
        Dim BoolPackIns As Boolean = False
        Dim BoolSpecialIns As Boolean = False
        ' Two slots (indexes 0 and 1) because the main procedure takes both @Ipono and @Wono.
        Dim SQLparams(1) As WovenServ.SqlParameter
        Dim param1 As WovenServ.SqlParameter
        Dim param2 As WovenServ.SqlParameter

        Dim FileExist As Boolean

        Try
            param1 = New WovenServ.SqlParameter
            'Int32
            param1.ParameterName = "@Ipono"
            param1.DbType = WovenServ.DbType.Int32
            param1.Value = Val(txtIpoNo.Text)


            param2 = New WovenServ.SqlParameter
            'Int32
            param2.ParameterName = "@Wono"
            param2.DbType = WovenServ.DbType.Int32
            param2.Value = Val(txtWoNo.Text)


            SQLparams(0) = param1
            SQLparams(1) = param2
            Dim issueitems As WovenServ.WovenService = New WovenServ.WovenService
            Dim xmlds As New XmlDataDocument

            ' The result is read by table position: table 0 holds the header and line rows, table
            ' 1 the sizes, table 3 the style image.
            DSIssueItems = issueitems.ReturnDatasetFromProcedure("FactoryOrderSheet_New", SQLparams)


            xmlds = New XmlDataDocument
            issueitems = New WovenServ.WovenService


            ' The array is recreated with one slot because the instruction procedures take only
            ' @Ipono; param1 is reused.
            SQLparams = New WovenServ.SqlParameter(0) {}

            SQLparams(0) = param1
            DSPackingIns = issueitems.ReturnDatasetFromProcedure("FactoryOrderSheet_PackingIns", SQLparams)

            ' With more than one row the last row is dropped and the flag stays False. With one
            ' row, the row is kept and the flag becomes True. For example, 4 rows leave 3 with
            ' Bool_PackIns False, while 1 row leaves 1 with Bool_PackIns True. A missing dataset
            ' or table keeps the flag False.
            If Not DSPackingIns Is Nothing Then
                If DSPackingIns.Tables.Count <> 0 Then
                    If DSPackingIns.Tables(0).Rows.Count > 1 Then
                        DSPackingIns.Tables(0).Rows.RemoveAt(DSPackingIns.Tables(0).Rows.Count - 1)
                    Else
                        BoolPackIns = True
                    End If
                End If
            End If


            xmlds = New XmlDataDocument
            issueitems = New WovenServ.WovenService

            SQLparams = New WovenServ.SqlParameter(0) {}

            SQLparams(0) = param1
            ' Same row and flag handling as packing instructions, feeding Bool_SpecialIns.
            DSSpecialIns = issueitems.ReturnDatasetFromProcedure("FactoryOrderSheet_SpecialIns", SQLparams)

            If Not DSSpecialIns Is Nothing Then
                If DSSpecialIns.Tables.Count <> 0 Then
                    If DSSpecialIns.Tables(0).Rows.Count > 1 Then
                        DSSpecialIns.Tables(0).Rows.RemoveAt(DSSpecialIns.Tables(0).Rows.Count - 1)
                    Else
                        BoolSpecialIns = True
                    End If
                End If
            End If


            xmlds = New XmlDataDocument
            issueitems = New WovenServ.WovenService

            SQLparams = New WovenServ.SqlParameter(0) {}

            SQLparams(0) = param1
            ' Same row and flag handling, feeding Bool_TermsAndCond.
            DSTermsAndCond = issueitems.ReturnDatasetFromProcedure("FactoryOrderSheet_TermsAndCond", SQLparams)

            If Not DSTermsAndCond Is Nothing Then
                If DSTermsAndCond.Tables.Count <> 0 Then
                    If DSTermsAndCond.Tables(0).Rows.Count > 1 Then
                        DSTermsAndCond.Tables(0).Rows.RemoveAt(DSTermsAndCond.Tables(0).Rows.Count - 1)
                    Else
                        BoolTermsAndCond = True
                    End If
                End If
            End If


            xmlds = New XmlDataDocument
            issueitems = New WovenServ.WovenService

            SQLparams = New WovenServ.SqlParameter(0) {}

            SQLparams(0) = param1
            ' Same row and flag handling, feeding Bool_prodProcess.
            DSProdProcess = issueitems.ReturnDatasetFromProcedure("FactoryOrderSheet_ProductionProcess", SQLparams)

            If Not DSProdProcess Is Nothing Then
                If DSProdProcess.Tables.Count <> 0 Then
                    If DSProdProcess.Tables(0).Rows.Count > 1 Then
                        DSProdProcess.Tables(0).Rows.RemoveAt(DSProdProcess.Tables(0).Rows.Count - 1)
                    Else
                        BoolProdProcess = True
                    End If
                End If
            End If

            ' The style image comes from the first row of table 3; a missing row or non-binary
            ' value throws and ends in the message box.
            Dim StyleImage() As Byte = DSIssueItems.Tables(3).Rows(0).Item("ImageData")

            ' The old file is deleted first so a previous style's picture cannot appear on a sheet
            ' whose style has no image.
            If IO.File.Exists(Application.StartupPath & "\StyleImage.jpeg") = True Then
                IO.File.Delete(Application.StartupPath & "\StyleImage.jpeg")
            End If

            ' Arrays of zero or one byte count as no image. A decode failure is swallowed, which
            ' leaves no file and sends an empty image path to the report.
            If StyleImage.Length > 1 Then
                Dim ms As New MemoryStream(StyleImage)
                Try
                    Using imgStyle As Image = Image.FromStream(ms)
                        imgStyle.Save(Application.StartupPath & "\StyleImage.jpeg")
                    End Using
                Catch Ex As Exception

                End Try
                ms.Dispose()
            End If

            ' The viewer form loads the report from the RDLC folder under the startup path.
            Dim OBjReport As New frmRDLCReportViewer
            Dim strnull As String = "n"
            Dim report As String = Application.StartupPath & "\RDLC\IssueOrderSheetPrint.rdlc"
            OBjReport.ReportViewer1.LocalReport.ReportPath = report

            Dim ObjReportparams(15) As Microsoft.Reporting.WinForms.ReportParameter


            ObjReportparam = New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            ' Fills fifteen parameters Size1 to Size15 from table 1 in row order, with "n" for
            ' missing sizes; e.g. 4 size rows give Size1–Size4 real values and Size5–Size15 "n",
            ' and rows past fifteen are not shown.
            For i As Integer = 0 To 14
                ObjReportparams(i) = New Microsoft.Reporting.WinForms.ReportParameter
                ObjReportparams(i).Name = "Size" & i + 1
                If i < DSIssueItems.Tables(1).Rows.Count Then
                    ObjReportparams(i).Values.Add(Trim(DSIssueItems.Tables(1).Rows(i).Item("ASize")))
                Else
                    ObjReportparams(i).Values.Add(strnull)
                End If
                ObjReportparam.Add(ObjReportparams(i))
            Next

            Dim paramFOSNO As New Microsoft.Reporting.WinForms.ReportParameter
            paramFOSNO.Name = "FOSNO"
            paramFOSNO.Values.Add(Trim(txtIpoNo.Text) & " / " & Trim(txtWoNo.Text))

            Dim paramFOSNODt As New Microsoft.Reporting.WinForms.ReportParameter
            paramFOSNODt.Name = "FOSNODt"
            ' The sheet date is today's date, not a stored date.
            paramFOSNODt.Values.Add(Format(Date.Today, "dd MMM yyyy"))

            Dim paramDeliveryMode As New Microsoft.Reporting.WinForms.ReportParameter
            ' LocalReport matches parameters by name, so names such as "DliveryMode" and "Facotry"
            ' must stay spelled exactly as the report defines them.
            paramDeliveryMode.Name = "DliveryMode"
            paramDeliveryMode.Values.Add(Trim(DSIssueItems.Tables(0).Rows(0).Item("ShipMode")))

            Dim paramTerms As New Microsoft.Reporting.WinForms.ReportParameter
            paramTerms.Name = "Terms"
            paramTerms.Values.Add(Trim(DSIssueItems.Tables(0).Rows(0).Item("Terms")))

            Dim paramSeason As New Microsoft.Reporting.WinForms.ReportParameter
            paramSeason.Name = "Season"
            paramSeason.Values.Add(Trim(DSIssueItems.Tables(0).Rows(0).Item("Season")))

            Dim paramCurr As New Microsoft.Reporting.WinForms.ReportParameter
            paramCurr.Name = "Curr"
            paramCurr.Values.Add(Trim(DSIssueItems.Tables(0).Rows(0).Item("Curr")))

            Dim paramBuyer As New Microsoft.Reporting.WinForms.ReportParameter
            paramBuyer.Name = "Buyer"
            paramBuyer.Values.Add(Trim(DSIssueItems.Tables(0).Rows(0).Item("Buyer")))

            ' Each row replaces paramRatio; the first row with a non-zero RatioQty sets "y" and
            ' stops, and if every row is zero the last one leaves "n". For example, RatioQty 0, 0,
            ' 12 gives "y".
            Dim paramRatio As New Microsoft.Reporting.WinForms.ReportParameter
            For i As Integer = 0 To DSIssueItems.Tables(0).Rows.Count - 1
                paramRatio = New Microsoft.Reporting.WinForms.ReportParameter
                paramRatio.Name = "Ratio"
                If Val(DSIssueItems.Tables(0).Rows(i).Item("RatioQty")) = 0 Then
                    paramRatio.Values.Add(strnull)
                Else
                    paramRatio.Values.Add("y")
                    Exit For
                End If
            Next


            Dim Report_StyleImagePath As New Microsoft.Reporting.WinForms.ReportParameter
            Report_StyleImagePath.Name = "StyleImagePath"
            ' The "File:" prefix turns the local path into a file URI for the report's external
            ' image, which EnableExternalImages allows below; with no file an empty value is sent.
            Dim FilePath As String = Application.StartupPath & "\StyleImage.jpeg"
            FileExist = IO.File.Exists(FilePath)
            If FileExist = True Then
                FilePath = "File:" & FilePath
                Report_StyleImagePath.Values.Add(FilePath)
            Else
                Report_StyleImagePath.Values.Add("")
            End If

            Dim report_Bool_TermsAndCond As New Microsoft.Reporting.WinForms.ReportParameter
            report_Bool_TermsAndCond.Name = "Bool_TermsAndCond"
            ' The Boolean flags are added to a string collection, so the report receives "True" or
            ' "False".
            report_Bool_TermsAndCond.Values.Add(BoolTermsAndCond)

            Dim report_Bool_prodProcess As New Microsoft.Reporting.WinForms.ReportParameter
            report_Bool_prodProcess.Name = "Bool_prodProcess"
            report_Bool_prodProcess.Values.Add(BoolProdProcess)

            Dim report_Bool_PackIns As New Microsoft.Reporting.WinForms.ReportParameter
            report_Bool_PackIns.Name = "Bool_PackIns"
            report_Bool_PackIns.Values.Add(BoolPackIns)

            Dim report_Bool_SpecialIns As New Microsoft.Reporting.WinForms.ReportParameter
            report_Bool_SpecialIns.Name = "Bool_SpecialIns"
            report_Bool_SpecialIns.Values.Add(BoolSpecialIns)

            ' Company address: CompanyAdd gets Addr1 and CompanyAdd1 gets Addr2, each with a
            ' trailing comma. CompanyAdd2 joins Addr3, Area, City, State and Country with commas,
            ' so Area "A", an empty City and Country "C" give "A,C". Empty parts are skipped.
            Dim CompanyAdd1, CompanyAdd2, CompanyAdd3 As String

            Dim paramCompany As New Microsoft.Reporting.WinForms.ReportParameter
            paramCompany.Name = "Company"
            paramCompany.Values.Add((Trim(gblCompDet.Company)))

            CompanyAdd1 = ""
            CompanyAdd2 = ""
            CompanyAdd3 = ""

            If Trim(gblCompDet.Addr1).Length > 0 Then
                CompanyAdd1 = Trim(gblCompDet.Addr1) & ","
            End If

            If Trim(gblCompDet.Addr2).Length > 0 Then
                CompanyAdd2 = Trim(gblCompDet.Addr2) & ","
            End If

            If Trim(gblCompDet.Addr3).Length > 0 Then
                CompanyAdd3 = CompanyAdd3 & Trim(gblCompDet.Addr3) & ","
            End If
            If Trim(gblCompDet.Area).Length > 0 Then
                CompanyAdd3 = CompanyAdd3 & Trim(gblCompDet.Area) & ","
            End If

            If Trim(gblCompDet.City).Length > 0 Then
                CompanyAdd3 = CompanyAdd3 & Trim(gblCompDet.City) & ","
            End If
            If Trim(gblCompDet.State).Length > 0 Then
                CompanyAdd3 = CompanyAdd3 & Trim(gblCompDet.State) & ","
            End If
            If Trim(gblCompDet.Country).Length > 0 Then
                ' Country gets no trailing comma; when it is empty, the previous part's comma
                ' stays at the end.
                CompanyAdd3 = CompanyAdd3 & Trim(gblCompDet.Country)
            End If

            Dim paramCompanyAdd As New Microsoft.Reporting.WinForms.ReportParameter
            paramCompanyAdd.Name = "CompanyAdd"
            paramCompanyAdd.Values.Add(CompanyAdd1)

            Dim paramCompanyAdd1 As New Microsoft.Reporting.WinForms.ReportParameter
            paramCompanyAdd1.Name = "CompanyAdd1"
            paramCompanyAdd1.Values.Add(CompanyAdd2)

            Dim paramCompanyAdd2 As New Microsoft.Reporting.WinForms.ReportParameter
            paramCompanyAdd2.Name = "CompanyAdd2"
            paramCompanyAdd2.Values.Add(CompanyAdd3)


            ' Factory name and address come from the first header row, not from the form fields.
            Dim paramFactory As New Microsoft.Reporting.WinForms.ReportParameter
            paramFactory.Name = "Facotry"
            paramFactory.Values.Add((Trim(DSIssueItems.Tables(0).Rows(0).Item("Factory"))))

            Dim FAddr1 As String = ""
            Dim FAddr2 As String = ""
            Dim FAddr3 As String = ""


            ' FacotryAdd1 and FacotryAdd2 each hold one line with a trailing comma. FacotryAdd3
            ' joins Addr3, Area, City and State with commas, then Country, a space and Tel. For
            ' example, City "X", Country "Y" and Tel "123" give "X,Y 123".
            If Trim(DSIssueItems.Tables(0).Rows(0).Item("Addr1")).Length > 0 Then
                FAddr1 = Trim(DSIssueItems.Tables(0).Rows(0).Item("Addr1")) & ","
            End If

            If Trim(DSIssueItems.Tables(0).Rows(0).Item("Addr2")).Length > 0 Then
                FAddr2 = Trim(DSIssueItems.Tables(0).Rows(0).Item("Addr2")) & ","
            End If

            If Trim(DSIssueItems.Tables(0).Rows(0).Item("Addr3")).Length > 0 Then
                FAddr3 = Trim(DSIssueItems.Tables(0).Rows(0).Item("Addr3")) & ","
            End If
            If Trim(DSIssueItems.Tables(0).Rows(0).Item("Area")).Length > 0 Then
                FAddr3 = FAddr3 & Trim(DSIssueItems.Tables(0).Rows(0).Item("Area")) & ","
            End If
            If Trim(DSIssueItems.Tables(0).Rows(0).Item("City")).Length > 0 Then
                FAddr3 = FAddr3 & Trim(DSIssueItems.Tables(0).Rows(0).Item("City")) & ","
            End If
            If Trim(DSIssueItems.Tables(0).Rows(0).Item("State")).Length > 0 Then
                FAddr3 = FAddr3 & Trim(DSIssueItems.Tables(0).Rows(0).Item("State")) & ","
            End If
            If Trim(DSIssueItems.Tables(0).Rows(0).Item("Country")).Length > 0 Then
                FAddr3 = FAddr3 & Trim(DSIssueItems.Tables(0).Rows(0).Item("Country")) & " "
            End If
            If Trim(DSIssueItems.Tables(0).Rows(0).Item("Tel")).Length > 0 Then
                FAddr3 = FAddr3 & Trim(DSIssueItems.Tables(0).Rows(0).Item("Tel"))
            End If


            Dim paramFAddr1 As New Microsoft.Reporting.WinForms.ReportParameter
            paramFAddr1.Name = "FacotryAdd1"
            paramFAddr1.Values.Add(FAddr1)
            Dim paramFAddr2 As New Microsoft.Reporting.WinForms.ReportParameter
            paramFAddr2.Name = "FacotryAdd2"
            paramFAddr2.Values.Add(FAddr2)
            Dim paramFAddr3 As New Microsoft.Reporting.WinForms.ReportParameter
            paramFAddr3.Name = "FacotryAdd3"
            paramFAddr3.Values.Add(FAddr3)


            Dim paramStyle As New Microsoft.Reporting.WinForms.ReportParameter
            paramStyle.Name = "Style"
            paramStyle.Values.Add((Trim(DSIssueItems.Tables(0).Rows(0).Item("StyleNo"))))

            Dim paramGarment As New Microsoft.Reporting.WinForms.ReportParameter
            paramGarment.Name = "Garment"
            paramGarment.Values.Add((Trim(DSIssueItems.Tables(0).Rows(0).Item("Garment"))))

            Dim paramFabric As New Microsoft.Reporting.WinForms.ReportParameter
            paramFabric.Name = "Fabric"
            paramFabric.Values.Add((Trim(DSIssueItems.Tables(0).Rows(0).Item("Fabric"))))

            ' The size parameters are already in the list from the loop above; the rest are
            ' appended here and matched by name, not by position.
            ObjReportparam.Add(paramFOSNO)
            ObjReportparam.Add(paramFOSNODt)

            ObjReportparam.Add(paramDeliveryMode)
            ObjReportparam.Add(paramTerms)
            ObjReportparam.Add(paramSeason)
            ObjReportparam.Add(paramCurr)
            ObjReportparam.Add(paramBuyer)
            ObjReportparam.Add(paramRatio)

            ObjReportparam.Add(Report_StyleImagePath)

            ObjReportparam.Add(report_Bool_TermsAndCond)
            ObjReportparam.Add(report_Bool_prodProcess)
            ObjReportparam.Add(report_Bool_PackIns)
            ObjReportparam.Add(report_Bool_SpecialIns)

            ObjReportparam.Add(paramCompany)
            ObjReportparam.Add(paramCompanyAdd)
            ObjReportparam.Add(paramCompanyAdd1)
            ObjReportparam.Add(paramCompanyAdd2)

            ObjReportparam.Add(paramFactory)

            ObjReportparam.Add(paramFAddr1)
            ObjReportparam.Add(paramFAddr2)
            ObjReportparam.Add(paramFAddr3)

            ObjReportparam.Add(paramStyle)
            ObjReportparam.Add(paramGarment)

            ObjReportparam.Add(paramFabric)

            ' Needed for the report to load the style picture from the file URI in StyleImagePath.
            OBjReport.ReportViewer1.LocalReport.EnableExternalImages = True

            ' Each data source name must match a dataset name in the RDLC file; only the first
            ' table of each result is bound.
            OBjReport.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Factory_OrderSheetDs_FactoryOrderSheet_New", DSIssueItems.Tables(0)))
            OBjReport.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Factory_OrderSheetDs_FactoryOrderSheet_TermsAndCond", DSTermsAndCond.Tables(0)))
            OBjReport.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Factory_OrderSheetDs_FactoryOrderSheet_ProductionProcess", DSProdProcess.Tables(0)))
            OBjReport.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Factory_OrderSheetDs_FactoryOrderSheet_PackingIns", DSPackingIns.Tables(0)))
            OBjReport.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Factory_OrderSheetDs_FactoryOrderSheet_SpecialIns", DSSpecialIns.Tables(0)))

            ' Parameters are set after the report path and data sources and before RefreshReport,
            ' so the first render already uses them.
            OBjReport.ReportViewer1.LocalReport.SetParameters(ObjReportparam)

            OBjReport.ShowInTaskbar = True
            ' The viewer opens in print layout at a fixed 100 percent zoom.
            OBjReport.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            OBjReport.ReportViewer1.ZoomPercent = 100
            OBjReport.ReportViewer1.ZoomMode = ZoomMode.Percent

            OBjReport.ReportViewer1.RefreshReport()
            ' The viewer is shown non-modally and kept on top, so this method returns while the
            ' report stays open.
            OBjReport.TopMost = True
            OBjReport.Show()

        Catch Ex As Exception
            ' A failure anywhere, such as a service call, a missing table or row, or a parameter
            ' the report rejects, ends here with the message shown and no viewer opened.
            MessageBox.Show(Ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Pairs a size label with an integer column index.
    ''' </summary>
    Structure SizeType
        Dim strSizeText As String
        Dim intSizeCol As Integer
    End Structure


End Class
