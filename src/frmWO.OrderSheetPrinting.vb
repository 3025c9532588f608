' Builds the printed factory order sheet and the BOM packing lists for the work order form. The
' Print button routes by the form's Tag. For factory BOM it either fills an RDLC viewer through
' IssueOrderSheetFormat1_Print or hands off to the Excel2 export; for packing lists it writes an
' HTML page that a browser form then opens. IssueOrderSheetFormat1_Print pulls five datasets from
' WovenService stored procedures, keyed by the IPO and work order numbers in the text boxes. It
' saves the style image beside the executable and passes header fields, sizes, flags and addresses
' as report parameters. BOMPackList builds its table from a query result and writes Report.html
' under the common application data folder, which CmdPrint_Click opens only after the print
' routine returns.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.IO
Imports System.Linq
Partial Class frmWO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fetches the order data, prepares report parameters and data sources, and opens
    ''' IssueOrderSheetPrint.rdlc in a new viewer window; any exception along the way is shown in a
    ''' message box and no report is displayed.
    ''' </summary>
    Private Sub IssueOrderSheetFormat1_Print()
        Dim DS As DataSet = New DataSet
        Dim PackingInsDs As DataSet = New DataSet

        Dim SpecialInsDs As DataSet = New DataSet
        Dim TermsAndCod As DataSet = New DataSet
        Dim prodProces As DataSet = New DataSet

        Dim Ws As WovenServ.WovenService = New WovenServ.WovenService
        Dim Xd As New System.Xml.XmlDataDocument
        Dim qry As String
        Dim Param() As WovenServ.SqlParameter
        Dim Ws1 As New WovenServ.SqlParameter
        Dim ws2 As New WovenServ.SqlParameter
        Dim imgdata As Byte()
        Dim strImagePath As String
        ' Each section flag ends True when that section's first table has zero or one row, and
        ' reaches the report as the string "True" or "False".
        Dim istermsandcond As Boolean = False
        Dim isprocesses As Boolean = False
        Dim ispackins As Boolean = False

        Dim isSpeicalIns As Boolean = False

        Try
            ' Both keys come from the form's text boxes through Val, so blank or non-numeric text
            ' is sent as 0.
            Ws1.ParameterName = "@Ipono"
            Ws1.DbType = WovenServ.DbType.Int32
            Ws1.Value = Val(Me.txtIpoNo.Text)
            ws2.ParameterName = "@Wono"
            ws2.DbType = WovenServ.DbType.Int32
            ws2.Value = Val(Me.txtReqNo.Text)
            Param = {Ws1, ws2}

            ' The main result is read by table index below: table 0 holds the header fields and
            ' ratio rows (its row 0 must exist), table 1 the size list and table 3 the style
            ' image.
            DS = Ws.ReturnDatasetFromProcedure("FactoryOrderSheet_New", Param)

            Xd = New System.Xml.XmlDataDocument

            Ws = New WovenServ.WovenService
            ' The section procedures take only the IPO number, so Param is rebuilt with Ws1 alone.
            Param = {Ws1}
            PackingInsDs = Ws.ReturnDatasetFromProcedure("FactoryOrderSheet_PackingIns", Param)
            If Not PackingInsDs Is Nothing Then
                If PackingInsDs.Tables.Count <> 0 Then
                    ' With more than one row the last row is dropped before binding: 3 rows leave
                    ' 2 and the flag stays False, while a single row is kept and sets the flag
                    ' True.
                    If PackingInsDs.Tables(0).Rows.Count > 1 Then
                        PackingInsDs.Tables(0).Rows.RemoveAt(PackingInsDs.Tables(0).Rows.Count - 1)
                    Else
                        ispackins = True
                    End If
                End If
            End If

            Xd = New System.Xml.XmlDataDocument
            Ws = New WovenServ.WovenService
            Param = {Ws1}
            ' Special instructions follow the same trimming rule as the packing section.
            SpecialInsDs = Ws.ReturnDatasetFromProcedure("FactoryOrderSheet_SpecialIns", Param)
            If Not SpecialInsDs Is Nothing Then
                If SpecialInsDs.Tables.Count <> 0 Then
                    If SpecialInsDs.Tables(0).Rows.Count > 1 Then
                        SpecialInsDs.Tables(0).Rows.RemoveAt(SpecialInsDs.Tables(0).Rows.Count - 1)
                    Else
                        isSpeicalIns = True
                    End If
                End If
            End If


            Xd = New System.Xml.XmlDataDocument
            Ws = New WovenServ.WovenService
            Param = {Ws1}
            ' Terms and conditions follow the same trimming rule.
            TermsAndCod = Ws.ReturnDatasetFromProcedure("FactoryOrderSheet_TermsAndCond", Param)
            If Not TermsAndCod Is Nothing Then
                If TermsAndCod.Tables.Count <> 0 Then
                    If TermsAndCod.Tables(0).Rows.Count > 1 Then
                        TermsAndCod.Tables(0).Rows.RemoveAt(TermsAndCod.Tables(0).Rows.Count - 1)
                    Else
                        istermsandcond = True
                    End If
                End If
            End If


            Xd = New System.Xml.XmlDataDocument
            Ws = New WovenServ.WovenService
            Param = {Ws1}
            ' Production processes follow the same trimming rule.
            prodProces = Ws.ReturnDatasetFromProcedure("FactoryOrderSheet_ProductionProcess", Param)
            If Not prodProces Is Nothing Then
                If prodProces.Tables.Count <> 0 Then
                    If prodProces.Tables(0).Rows.Count > 1 Then
                        prodProces.Tables(0).Rows.RemoveAt(prodProces.Tables(0).Rows.Count - 1)

                    Else
                        isprocesses = True

                    End If
                End If
            End If


            ' ImageData is assigned straight to a byte array, so a DBNull value here raises an
            ' exception that the outer handler reports.
            imgdata = DS.Tables(3).Rows(0).Item("ImageData")
            ' The previous order's image file is removed first, so a stale picture cannot appear
            ' when this order has no usable image.
            If System.IO.File.Exists(Application.StartupPath & "\StyleImage.jpeg") = True Then
                System.IO.File.Delete(Application.StartupPath & "\StyleImage.jpeg")
            End If
            ' Arrays of length 0 or 1 count as no image, and a stream that fails to decode is
            ' ignored; either way no file exists and the image path sent below is empty.
            If imgdata.Length > 1 Then
                Using imgst As New MemoryStream(imgdata)
                    Try
                        Using img As Image = Image.FromStream(imgst)
                            img.Save(Application.StartupPath & "\StyleImage.jpeg")
                        End Using
                    Catch ex As Exception

                    End Try
                End Using

            End If

            Dim ReportViewObj As New frmRDLCReportViewer
            ' "n" is the value the report receives for absent sizes and for the no-ratio case.
            Dim strblank As String = "n"
            Dim strpath As String = Application.StartupPath & "\RDLC\IssueOrderSheetPrint.rdlc"


            ReportViewObj.ReportViewer1.LocalReport.ReportPath = strpath
            ' Exactly fifteen size parameters, Size1 to Size15, are added. With 4 rows in table 1,
            ' Size1 to Size4 get the trimmed ASize values and Size5 to Size15 get "n".
            Dim paramList(15) As ReportParameter
            Dim prms As New List(Of ReportParameter)
            For i As Integer = 0 To 14
                paramList(i) = New ReportParameter

                paramList(i).Name = "Size" & i + 1
                If DS.Tables(1).Rows.Count > i Then


                    paramList(i).Values.Add(Trim(DS.Tables(1).Rows(i).Item("ASize")))
                Else

                    paramList(i).Values.Add(strblank)
                End If
                prms.Add(paramList(i))
            Next
            Dim rFOSNo As New ReportParameter

            rFOSNo.Name = "FOSNO"
            ' The order sheet number is shown as the IPO number and the work order number joined
            ' with " / ".
            Dim strFOsNo As String = Trim(txtIpoNo.Text) & " / " & Trim(txtReqNo.Text)
            rFOSNo.Values.Add(strFOsNo)
            Dim rDate As New ReportParameter

            rDate.Name = "FOSNODt"
            rDate.Values.Add(Trim(DS.Tables(0).Rows(0).Item("JwpDate")))

            Dim rShipMode As New ReportParameter

            rShipMode.Name = "DliveryMode"
            rShipMode.Values.Add(Trim(DS.Tables(0).Rows(0).Item("ShipMode")))

            Dim rterms As New ReportParameter
            rterms.Name = "Terms"
            rterms.Values.Add(Trim(DS.Tables(0).Rows(0).Item("Terms")))
            Dim rSeason As New ReportParameter
            rSeason.Name = "Season"
            rSeason.Values.Add(Trim(DS.Tables(0).Rows(0).Item("Season")))


            Dim rCurr As New ReportParameter
            rCurr.Name = "Curr"
            rCurr.Values.Add(Trim(DS.Tables(0).Rows(0).Item("Curr")))

            Dim rBuyer As New ReportParameter
            rBuyer.Name = "Buyer"
            rBuyer.Values.Add(Trim(DS.Tables(0).Rows(0).Item("Buyer")))
            Dim rRatio As New ReportParameter
            ' Only the last ReportParameter built here is added. The loop stops at the first row
            ' with a nonzero RatioQty and sends "y"; if every row is zero, the last row's "n" is
            ' sent. For RatioQty values 0, 0, 5 the result is "y".
            For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
                rRatio = New ReportParameter
                rRatio.Name = "Ratio"
                If Val(DS.Tables(0).Rows(i).Item("RatioQty")) = 0 Then
                    rRatio.Values.Add(strblank)
                Else
                    rRatio.Values.Add("y")
                    Exit For
                End If
            Next

            Dim ImagePath As New ReportParameter
            ImagePath.Name = "StyleImagePath"
            Dim ImagaPathString As String = Application.StartupPath & "\StyleImage.jpeg"
            ' The "File:" prefix together with EnableExternalImages lets the report load the saved
            ' picture from disk; an empty string is sent when no image was written.
            If System.IO.File.Exists(ImagaPathString) = True Then
                ImagaPathString = "File:" & ImagaPathString
                ImagePath.Values.Add(ImagaPathString)
            Else
                ImagePath.Values.Add("")
            End If

            Dim rBoolTermsAndCond As New ReportParameter
            rBoolTermsAndCond.Name = "Bool_TermsAndCond"

            ' CStr turns the Boolean into "True" or "False", which is what the report parameter
            ' receives.
            rBoolTermsAndCond.Values.Add(CStr(istermsandcond))
            Dim rBoolprodProcess As New ReportParameter
            rBoolprodProcess.Name = "Bool_prodProcess"

            rBoolprodProcess.Values.Add(CStr(isprocesses))
            Dim rBoolPakcIns As New ReportParameter
            rBoolPakcIns.Name = "Bool_PackIns"

            rBoolPakcIns.Values.Add(CStr(ispackins))

            Dim rBoolSpecIns As New ReportParameter
            rBoolSpecIns.Name = "Bool_SpecialIns"

            rBoolSpecIns.Values.Add(CStr(isSpeicalIns))

            Dim rCompName As New ReportParameter
            rCompName.Name = "Company"
            rCompName.Values.Add(Trim(gblCompDet.Company))

            Dim rCompAdd As New ReportParameter
            Dim rCompAdd1 As New ReportParameter
            Dim rCompAdd2 As New ReportParameter

            Dim strCADD As String = ""
            Dim strCADD1 As String = ""
            Dim strCADD2 As String = ""
            ' Addr1 and Addr2 each form their own line with a trailing comma, and Addr3, Area,
            ' City, State and Country are joined on the third line. Country gets no comma, so
            ' Addr3 "A", City "B", Country "C" give "A,B,C"; without a country the line ends in a
            ' comma.
            If Trim(gblCompDet.Addr1).Length > 0 Then
                strCADD = Trim(gblCompDet.Addr1) & ","
            End If
            If Trim(gblCompDet.Addr2).Length > 0 Then
                strCADD1 = (Trim(gblCompDet.Addr2) & ",")
            End If
            If Trim(gblCompDet.Addr3).Length > 0 Then
                strCADD2 = strCADD2 & Trim(gblCompDet.Addr3) & ","
            End If
            If Trim(gblCompDet.Area).Length > 0 Then
                strCADD2 = strCADD2 & Trim(gblCompDet.Area) & ","
            End If
            If Trim(gblCompDet.City).Length > 0 Then
                strCADD2 = strCADD2 & Trim(gblCompDet.City) & ","
            End If
            If Trim(gblCompDet.State).Length > 0 Then
                strCADD2 = strCADD2 & Trim(gblCompDet.State) & ","
            End If
            If Trim(gblCompDet.Country).Length > 0 Then
                strCADD2 = strCADD2 & Trim(gblCompDet.Country)
            End If


            rCompAdd.Name = "CompanyAdd"
            rCompAdd.Values.Add(strCADD)
            rCompAdd1.Name = "CompanyAdd1"
            rCompAdd1.Values.Add(strCADD1)
            rCompAdd2.Name = "CompanyAdd2"
            rCompAdd2.Values.Add(strCADD2)

            Dim rFact As New ReportParameter

            rFact.Name = "Facotry"
            ' The factory line reads as the factory name followed by its supplier code in
            ' brackets.
            rFact.Values.Add(Trim(DS.Tables(0).Rows(0).Item("Factory")) & "(" & Trim(DS.Tables(0).Rows(0).Item("SupplierCode")) & ")")
            Dim rFactAdd1 As New ReportParameter
            Dim rFactAdd2 As New ReportParameter
            Dim rFactAdd3 As New ReportParameter
            Dim SFact1 As String = ""
            Dim SFact2 As String = ""
            Dim Sfact3 As String = ""

            ' The factory address follows the company layout, except that Country is followed by a
            ' space and the telephone number comes last. City "B", Country "C" and Tel "123" end
            ' the third line as "B,C 123".
            If Trim(DS.Tables(0).Rows(0).Item("Addr1")).Length > 0 Then
                SFact1 = (Trim(DS.Tables(0).Rows(0).Item("Addr1")) & ",")
            End If
            If Trim(DS.Tables(0).Rows(0).Item("Addr2")).Length > 0 Then
                SFact2 = (Trim(DS.Tables(0).Rows(0).Item("Addr2")) & ",")
            End If
            If Trim(DS.Tables(0).Rows(0).Item("Addr3")).Length > 0 Then
                Sfact3 = (Trim(DS.Tables(0).Rows(0).Item("Addr3")) & ",")
            End If
            If Trim(DS.Tables(0).Rows(0).Item("Area")).Length > 0 Then
                Sfact3 = Sfact3 & (Trim(DS.Tables(0).Rows(0).Item("Area")) & ",")
            End If
            If Trim(DS.Tables(0).Rows(0).Item("City")).Length > 0 Then
                Sfact3 = Sfact3 & (Trim(DS.Tables(0).Rows(0).Item("City")) & ",")
            End If
            If Trim(DS.Tables(0).Rows(0).Item("State")).Length > 0 Then
                Sfact3 = Sfact3 & (Trim(DS.Tables(0).Rows(0).Item("State")) & ",")
            End If
            If Trim(DS.Tables(0).Rows(0).Item("Country")).Length > 0 Then
                Sfact3 = Sfact3 & (Trim(DS.Tables(0).Rows(0).Item("Country")) & " ")
            End If

            If Trim(DS.Tables(0).Rows(0).Item("Tel")).Length > 0 Then
                Sfact3 = Sfact3 & (Trim(DS.Tables(0).Rows(0).Item("Tel")))
            End If
            rFactAdd1.Name = "FacotryAdd1"
            rFactAdd1.Values.Add(SFact1)
            rFactAdd2.Name = "FacotryAdd2"
            rFactAdd2.Values.Add(SFact2)
            rFactAdd3.Name = "FacotryAdd3"
            rFactAdd3.Values.Add(Sfact3)
            Dim rStyle As New ReportParameter

            rStyle.Name = "Style"
            rStyle.Values.Add(Trim(DS.Tables(0).Rows(0).Item("StyleNo")))
            Dim rGarment As New ReportParameter
            rGarment.Name = "Garment"
            rGarment.Values.Add(Trim(DS.Tables(0).Rows(0).Item("Garment")))
            Dim rfabric As New ReportParameter

            rfabric.Name = "Fabric"
            rfabric.Values.Add(Trim(DS.Tables(0).Rows(0).Item("Fabric")))


            ' Each name added to prms must match a parameter declared in the report, because
            ' SetParameters rejects names the report does not define.
            prms.Add(rFOSNo)
            prms.Add(rDate)
            prms.Add(rShipMode)
            prms.Add(rterms)
            prms.Add(rSeason)
            prms.Add(rCurr)

            prms.Add(rBuyer)
            prms.Add(rRatio)
            prms.Add(ImagePath)

            prms.Add(rBoolTermsAndCond)
            prms.Add(rBoolprodProcess)
            prms.Add(rBoolPakcIns)
            prms.Add(rBoolSpecIns)
            prms.Add(rCompName)


            prms.Add(rCompAdd)
            prms.Add(rCompAdd1)
            prms.Add(rCompAdd2)


            prms.Add(rFact)
            prms.Add(rFactAdd1)
            prms.Add(rFactAdd2)
            prms.Add(rFactAdd3)
            prms.Add(rStyle)
            prms.Add(rGarment)
            prms.Add(rfabric)


            ReportViewObj.ReportViewer1.LocalReport.EnableExternalImages = True

            ' Each data source name must match a dataset name in the RDLC. The four section tables
            ' are bound even when their flag is True, so an empty or single-row table still
            ' reaches the report.
            ReportViewObj.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Factory_OrderSheetDs_FactoryOrderSheet_New", DS.Tables(0)))


            ReportViewObj.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Factory_OrderSheetDs_FactoryOrderSheet_TermsAndCond", TermsAndCod.Tables(0)))

            ReportViewObj.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Factory_OrderSheetDs_FactoryOrderSheet_ProductionProcess", prodProces.Tables(0)))


            ReportViewObj.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Factory_OrderSheetDs_FactoryOrderSheet_PackingIns", PackingInsDs.Tables(0)))
            ReportViewObj.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Factory_OrderSheetDs_FactoryOrderSheet_SpecialIns", SpecialInsDs.Tables(0)))

            ' Parameters are set after the report path and data sources are assigned, and
            ' RefreshReport then renders with all of them.
            ReportViewObj.ReportViewer1.LocalReport.SetParameters(prms)

            ReportViewObj.ShowInTaskbar = True
            ReportViewObj.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            ReportViewObj.ReportViewer1.ZoomPercent = 100
            ReportViewObj.ReportViewer1.ZoomMode = ZoomMode.Percent

            ReportViewObj.ReportViewer1.RefreshReport()

            ' The viewer is modeless: Show returns at once, and this method ends while the report
            ' stays open.
            ReportViewObj.TopMost = True
            ReportViewObj.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Checks that a work order number is entered, then picks the output by the form's Tag and, for
    ''' factory BOM, by the format chosen in ComboBoxFormat.
    ''' </summary>
    Private Sub CmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdPrint.Click
        Dim RepDB As Excel2 = New Excel2
        ' Val of blank or non-numeric text is 0, so such input is rejected here with both a
        ' message box and an inline error on the field.
        If Val(txtReqNo.Text) = 0 Then
            MsgBox("Please Select the WorkOrder No.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
            txtReqNo.Focus()
            Dim sMsg As String = "Please Select the WorkORder No."
            ShowError(txtReqNo, sMsg)
        Else

            ' Factory BOM output uses the RDLC viewer for format index 0 and the Excel2 export for
            ' any other index; HistorySave runs after either.
            If Me.Tag = "FBOM" Then
                If Me.ComboBoxFormat.SelectedIndex = 0 Then

                    IssueOrderSheetFormat1_Print()
                Else
                    RepDB.FactoryOrderSheet(Val(txtIpoNo.Text), Val(txtReqNo.Text))
                End If


                HistorySave()

            Else
                ' Every other tag produces HTML and opens it in frmReports. FABPACK and TRIMPACK
                ' go to the packing list; otherwise the bill checkbox chooses between the BOM
                ' print and the work order print.
                If Me.Tag = "FABPACK" Or Me.Tag = "TRIMPACK" Then
                    BOMPackList(Val(txtReqNo.Text))
                Else
                    If chkbill.Checked = True Then
                        BOMPrint(Val(txtReqNo.Text))
                    Else
                        WorkOrderPrint()
                    End If
                End If
                Dim frmRpt As frmReports
                frmRpt = New frmReports

                ' Navigation happens after the print routine has returned, so the file is
                ' complete. If BOMPackList failed without a message, the page shown may be empty.
                frmRpt.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                frmRpt.Show()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes a packing list for one work order to Report.html. It holds a title chosen by Tag, a
    ''' small header table with the work order, date, IPO and style, then one row per item with its
    ''' outstanding balance, bin number and blank columns for hand entry.
    ''' </summary>
    Private Sub BOMPackList(ByVal lngWono As Integer)
        Dim StrPackList As String
        Dim dsBomClosing As New DataSet
        Dim W1Serv As New WovenServ.WovenService
        Dim lngCtr As Long
        Dim StrHead As String
        Dim xmlstr As String

        StrHead = ""
        StrHead = StrHead & " <Html><Body>"
        ' Dir$ returns a nonempty name only when the file exists, so the old report is deleted
        ' before a new one is created.
        If Len(Dir$(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) <> 0 Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If
        Try
            Using f99 As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim s99 As New StreamWriter(f99)
            Try
                ' Tag picks both the title and the query. Fabrics are described as item
                ' type/weave/reference/colour and trims as description/colour/size, and in both
                ' BalQty is Estimate minus Issued. The work order number is concatenated through
                ' Val, so only a number reaches the SQL text.
                Select Case Me.Tag
                    Case "FABPACK"
                        StrHead = StrHead & "<H5 Align=Center > <Font Face=Verdana>          BOM FABRIC PACKING LIST             </Font></H5>"
                        StrQuery = " Select ItemType+'/'+WeavenType+'/'+Reference+'/'+s.Color as Item,Estimate-S.Issued as BalQty,  BinNo  from tblBomFabricDtl B,FabricMst F,tblFabSpec S " & _
                                    " Where B.FabId = S.FabID And F.FabId = S.FabID  and B.SpNo=s.SPNo and WoNo=" & Val(lngWono)
                    Case "TRIMPACK"
                        StrHead = StrHead & "<H5 Align=Center > <Font Face=Verdana>          BOM Trims PACKING LIST             </Font></H5>"
                        StrQuery = " Select ItemDesc+'/'+s.Color+'/'+S.ASize as Item,Estimate-S.Issued as BalQty,BinNo from tblBomTrimDtl B,QryTrimMst T,tblTrimSpec S " & _
                                    " Where B.TrimID = s.TrimId And T.TrimID = S.TrimID  And B.SpNo=s.SPNo And WoNo=" & Val(txtReqNo.Text)

                End Select

            Catch ex As Exception
            End Try


            ' ExecuteQuery returns XML, whose OuterXml GetDataSet turns back into a DataSet; the
            ' rows are then read from its first table.
            xmlstr = W1Serv.ExecuteQuery(Trim(StrQuery)).OuterXml

            dsBomClosing = GetDataSet(xmlstr, "")
            StrPackList = StrPackList & "<BR><table Border = 1 cellspacing=0 Width=700 bordercolordark=white bordercolorlight=gray>"

            StrPackList = StrPackList & "<tr bordercolordark=White bordercolorlight=Gray>"
            StrPackList = StrPackList & "<td ><Font size = 2><b>WoNo - Date</b></Font></td>"
            ' CDate throws on a date box that cannot be parsed. The outer handler then swallows
            ' the exception, and the file is left as created, with nothing written.
            StrPackList = StrPackList & "<td ><Font size = 2><b>" & Val(txtReqNo.Text) & "-" & CDate(txtSampDt.Text) & "</b></Font> </td></Tr>"
            StrPackList = StrPackList & "<tr bordercolordark=White bordercolorlight=Gray>"
            StrPackList = StrPackList & "<td ><Font size = 2><b>IPONO - Style</b></Font></td>"
            StrPackList = StrPackList & "<td ><Font size = 2><b>" & Val(txtIpoNo.Text) & "-" & Trim(txtStyle.Text) & "</b></Font> </td></Tr>"
            StrPackList = StrPackList & "</Table>"

            StrPackList = StrPackList & "<BR><table Border = 1 cellspacing=0 bordercolordark=white bordercolorlight=gray>"
            StrPackList = StrPackList & "<tr bordercolordark=White bordercolorlight=Gray>"

            StrPackList = StrPackList & "<td width=60><Font size = 2><b>SLNO</b></Font></td>"
            StrPackList = StrPackList & "<td width=200><Font size = 2><b>Description</b></Font> </td>"
            StrPackList = StrPackList & "<td width=150><Font size = 2><B>Bal IssQty</B></Font> </td>"
            StrPackList = StrPackList & "<td width=150><Font size = 2><B>BreakUps</B></Font> </td>"
            StrPackList = StrPackList & "<td width=80 Align=Right><Font size = 2><B>Qty</B></Font> </td>"
            StrPackList = StrPackList & "<td width=80 Align=Right><Font size = 2><B>BinNo</B></Font> </td>"
            StrPackList = StrPackList & "<td width=200><Font size = 2><B>Remarks</B></Font> </td></TR>"

            StrPackList = StrPackList & "</tr>"

            ' SLNO counts from 1, and BalQty is formatted to three decimals, so 12.5 prints as
            ' 12.500 and 0.25 as 0.250.
            For lngCtr = 0 To dsBomClosing.Tables(0).Rows.Count - 1
                With dsBomClosing.Tables(0).Rows(lngCtr)
                    StrPackList = StrPackList & "<tr bordercolordark=White bordercolorlight=Gray>"
                    StrPackList = StrPackList & "<td width=60><Font size = 2>" & Val(lngCtr + 1) & "</Font></td>"
                    StrPackList = StrPackList & "<td width=200><Font size = 2>" & Trim(.Item("Item")) & "</Font> </td>"
                    StrPackList = StrPackList & "<td width=150><Font size = 2><B>" & Format$(Val(.Item("BalQty")), "#0.000") & "</B></Font> </td>"
                    ' Blank columns get &nbsp; so the empty cells still draw their borders.
                    StrPackList = StrPackList & "<td width=150><Font size = 2>" & Trim("") & "&nbsp;</Font> </td>"
                    StrPackList = StrPackList & "<td width=80><Font size = 2>" & Trim("") & "&nbsp;</Font> </td>"
                    StrPackList = StrPackList & "<td width=80><Font size = 2>" & Trim(.Item("BinNo")) & "&nbsp;</Font> </td>"
                    StrPackList = StrPackList & "<td width=200><Font size = 2>" & Trim("") & "&nbsp;</Font> </td>"

                End With
            Next lngCtr
            ' The title and tables are written only at this point, so any exception before it
            ' leaves Report.html empty.
            s99.Write(StrHead)
            s99.Write(StrPackList)
            s99.Close()
            f99.Close()
            End Using
        Catch ex As Exception
        End Try
    End Sub
End Class
