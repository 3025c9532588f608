' Prints cut slip labels and loads a saved cut slip back into the form, using the web service for
' all data access. The print routine gets one row per assortment line for the current cut slip.
' For each of those rows it gets the label rows, builds a QR image and a Code 39 image on disk,
' and passes both to an RDLC report as external image parameters. Retrieve lets the user pick a
' cut slip, fills the header boxes from the pick, and then calls GenRetrieve to fill the fabric
' and assortment grids. The control Tag properties hold the numeric ids, and the queries here read
' those ids back.
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports BarcodeLib
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Drawing
Imports ZXing
Imports ZXing.QrCode
Imports System.Drawing.Printing

Partial Public Class frmCutSlips
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses the cut slip id kept in txtCutSlipNo.Tag, so Retrieve must have run first. Any
    ''' exception not caught inside the loop ends the whole run with a message, so labels after the
    ''' failing row are not printed.
    ''' </summary>
    Private Function cutsilpPrintBarcode()

        Dim doc As New Xml.XmlDocument
        Dim wos As New Target.WovenServ.WovenService
        Dim sRet As String
        Dim datBar As New DataSet
        Dim sSql As String
        Dim sPOHdr As String
        Dim sExpHdr As String
        Dim lng As Integer
        Dim sPath As String
        Dim BetweenPath As String

        Dim lngbarcode As Long

        Try
            Dim sBarCode As String

            Dim Gs As New DataSet
            Dim Pd As New Target.WovenServ.SqlParameter
            Dim sQRCode As String
            Dim Bc As New Target.WovenServ.SqlParameter
            Dim Cs As New Target.WovenServ.SqlParameter
            Dim Ds As New Target.WovenServ.SqlParameter
            Dim Es As New Target.WovenServ.SqlParameter
            Dim Fs As New Target.WovenServ.SqlParameter
            Dim Gorderno As String
            Dim Gcustomerno As String
            Dim Prods As Target.WovenServ.SqlParameter()
            Dim prods1 As Target.WovenServ.SqlParameter()
            Dim Dtst As New DataSet

            sQRCode = ""
            BetweenPath = ""
            Pd.ParameterName = "@CutsilpId"
            Pd.DbType = Target.WovenServ.DbType.String
            ' Val turns a blank or non-numeric Tag into 0, so no cut slip matches and the "Records
            ' Not Found" path runs.
            Pd.Value = Val(txtCutSlipNo.Tag)
            Prods = {Pd}

            sRet = wos.FillDatasetFromProcedure("GETBARCODECUTSILP", Prods).OuterXml
            Gs = GetDataSet(sRet, "")

            ' The three checks cover a null result, a result with no tables and an empty first
            ' table. Each shows the same message and stops before any report is built.
            If Gs Is Nothing Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If
            If (Gs.Tables.Count = 0) Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If
            If (Gs.Tables(0).Rows.Count = 0) Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If


            ' Each outer row is one assortment barcode. It gets its own viewer form, which is
            ' reused for every label row of that barcode.
            For i As Integer = 0 To Gs.Tables(0).Rows.Count - 1

                Dim rdl As New frmRDLCReportViewer

                gReportPath = Application.StartupPath & "\RDLC\" & "CutSilpbarcodeprnt3inch.rdlc"
                rdl.ReportViewer1.LocalReport.ReportPath = gReportPath

                'BarCode Generatiom

                sBarCode = Trim(Gs.Tables(0).Rows(i)("Abarcode"))

                Bc.ParameterName = "@Fbarcode"
                Bc.DbType = Target.WovenServ.DbType.Int64
                Bc.Value = Trim(sBarCode)
                Prods = {Bc}
                ' Runs the second procedure keyed by this row's Abarcode. Its rows are the label
                ' lines the report binds to.
                sRet = wos.FillDatasetFromProcedure("GETBARCODECUTSILP_BAR", Prods).OuterXml
                datBar = GetDataSet(sRet, "")

                'Qr Code 
                Dim oQRCode As New BarcodeLib.Barcode.QRCode

                ' An empty result here skips this label only. Assortment lines after this one are
                ' still printed.
                If datBar.Tables.Count = 0 Then
                    Continue For
                End If
                If (datBar.Tables(0).Rows.Count = 0) Then
                    Continue For
                End If
                For j As Integer = 0 To datBar.Tables(0).Rows.Count - 1
                    Dim CutsilpNo As String
                    Dim CutsilpDate As String
                    Dim Buyer As String
                    Dim SampleType As String
                    Dim Style As String
                    Dim Garment As String
                    Dim Supplier As String
                    Dim Season As String
                    Dim FabricQuaility As String
                    Dim FabricCompsition As String
                    Dim GSM As String
                    Dim colour As String
                    Dim ChllanNo As String
                    Dim Size As String
                    Dim hod As String
                    Dim Qty As String


                    ' Header fields always come from row 0, and only Size and Garment follow row
                    ' j. Every label of one barcode therefore shares the same cut slip, buyer,
                    ' fabric and challan text.
                    CutsilpNo = datBar.Tables(0).Rows(0)("SCutSlipNo").ToString
                    CutsilpDate = datBar.Tables(0).Rows(0)("SCutslipDate").ToString
                    Buyer = datBar.Tables(0).Rows(0)("Buyer").ToString
                    Style = datBar.Tables(0).Rows(0)("Style").ToString
                    Supplier = datBar.Tables(0).Rows(0)("SuppilerName").ToString
                    SampleType = datBar.Tables(0).Rows(0)("SampleType").ToString
                    ' HOD, FabricQuaility and FabricComposition are read without ToString. A
                    ' DBNull in any of them throws, and the outer Catch then stops all printing.
                    hod = datBar.Tables(0).Rows(0)("HOD")
                    Season = datBar.Tables(0).Rows(0)("Season").ToString
                    FabricQuaility = datBar.Tables(0).Rows(0)("FabricQuaility")
                    FabricCompsition = datBar.Tables(0).Rows(0)("FabricComposition")
                    GSM = datBar.Tables(0).Rows(0)("GSM").ToString
                    colour = datBar.Tables(0).Rows(0)("Colour").ToString
                    Size = datBar.Tables(0).Rows(j)("SIZE").ToString
                    Garment = datBar.Tables(0).Rows(j)("Garment").ToString
                    ChllanNo = datBar.Tables(0).Rows(0)("Challan_Ref").ToString
                    sQRCode = ""


                    ' Each field is preceded by a tab, and the text ends with tab plus CR LF. Most
                    ' fields are followed by a comma, but Season has no separator, and
                    ' FabricQuaility and colour are followed by "-". For example, Season "SS" and
                    ' quality "Twill" give "SS" tab "Twill-" tab.
                    sQRCode = sQRCode & vbTab &
                       CutsilpNo & "," & vbTab &
                       CutsilpDate & "," & vbTab &
                       Buyer & "," & vbTab &
                       SampleType & "," & vbTab &
                       Style & "," & vbTab &
                       Garment & "," & vbTab &
                       Season & vbTab &
                       FabricQuaility & "-" & vbTab &
                       GSM & "," & vbTab &
                       FabricCompsition & "," & vbTab &
                       colour & "-" & vbTab &
                       Size & "," & vbTab &
                       Supplier & "," & vbTab &
                       ChllanNo & "," & vbTab &
                       hod & vbTab & vbCrLf


                    Dim nOptions As QrCodeEncodingOptions
                    nOptions = New QrCodeEncodingOptions()
                    Dim nQr As BarcodeWriter
                    nQr = New BarcodeWriter()
                    Dim nQr1 As BarcodeWriter

                    ' A quiet zone of 2 modules and the lowest error correction level (L) keep the
                    ' symbol small for the amount of text.
                    nOptions.Margin = 2
                    nOptions.ErrorCorrection = ZXing.QrCode.Internal.ErrorCorrectionLevel.L

                    nQr.Format = BarcodeFormat.QR_CODE
                    nQr.Options = nOptions
                    nQr1 = New ZXing.BarcodeWriter()
                    nQr1.Options = nOptions
                    nQr1.Format = BarcodeFormat.QR_CODE

                    Dim QrSaved As Boolean = True
                    Try
                        ' Only nQr1 renders the image. The copy into a new Bitmap lets both
                        ' bitmaps be disposed as soon as the PNG is written.
                        Using QrSource As Bitmap = nQr1.Write(sQRCode.ToString)
                            Using QrCodeImage As New Bitmap(QrSource)
                                ' The QR image goes to one fixed file, which every label overwrites. On
                                ' any failure the message is shown and the report shows the logo instead.
                                System.IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "QRCCode.png"))
                                QrCodeImage.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "QRCCode.png"))
                            End Using
                        End Using
                    Catch ex As Exception
                        QrSaved = False
                        MsgBox(ex.Message)
                    End Try



                    Dim rpt2 As New Microsoft.Reporting.WinForms.ReportParameter
                    rpt2.Name = "QRCODE"

                    ' The "File:" prefix turns the disk path into an external image reference,
                    ' which the report accepts only because EnableExternalImages is set below. If
                    ' neither the QR file nor the logo exists, rpt2 is passed with no value.
                    sPath = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "QRCCode.png")
                    If QrSaved AndAlso System.IO.File.Exists(sPath) = True Then
                        sPath = "File:" & sPath
                        rpt2.Values.Add(sPath)
                    Else
                        sPath = Application.StartupPath & "\Images\Logo.jpeg"
                        If System.IO.File.Exists(sPath) = True Then
                            sPath = "File:" & sPath
                            rpt2.Values.Add(sPath)
                        End If
                    End If

                    Dim rpt3 As New Microsoft.Reporting.WinForms.ReportParameter

                    ' The Code 39 barcode encodes the same Abarcode value as the outer row. It
                    ' uses bars 1 pixel wide and 80 pixels high, with a 5 pixel margin on every
                    ' side.
                    Dim Our_Barcode As String = sBarCode
                    Dim Barcode_Gen As New BarcodeLib.Barcode.Linear
                    Barcode_Gen.Type = BarcodeLib.Barcode.BarcodeType.CODE39


                    Barcode_Gen.Data = Our_Barcode
                    Barcode_Gen.UOM = BarcodeLib.Barcode.UnitOfMeasure.PIXEL
                    Barcode_Gen.Rotate = BarcodeLib.Barcode.RotateOrientation.ROTATE_0
                    Barcode_Gen.BarWidth = 1
                    Barcode_Gen.BarHeight = 80
                    Barcode_Gen.LeftMargin = 5
                    Barcode_Gen.RightMargin = 5
                    Barcode_Gen.TopMargin = 5
                    Barcode_Gen.BottomMargin = 5

                    ' The image is written under the application folder and not under the temp
                    ' folder. Every label overwrites the same file before the existence check
                    ' below.
                    Barcode_Gen.drawBarcode(Application.StartupPath & "\\barms.png")
                    rpt3.Name = "BARCODE"

                    BetweenPath = Application.StartupPath & "\barms.png"
                    If System.IO.File.Exists(BetweenPath) = True Then
                        BetweenPath = "File:" & BetweenPath
                        rpt3.Values.Add(BetweenPath)
                    Else
                        BetweenPath = Application.StartupPath & "\Images\Logo.jpeg"
                        If System.IO.File.Exists(BetweenPath) = True Then
                            BetweenPath = "File:" & BetweenPath
                            rpt3.Values.Add(BetweenPath)
                        End If
                    End If
                    Dim Rparam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

                    Rparam.Add(rpt2)
                    Rparam.Add(rpt3)
                    rdl.ReportViewer1.LocalReport.EnableExternalImages = True
                    ' The data source name must match the dataset name inside the RDLC. The source
                    ' is the whole label table, not only row j.
                    rdl.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("cutsilpbarcode_Ds_Cutsilp_Bar", datBar.Tables(0)))

                    rdl.ReportViewer1.LocalReport.SetParameters(Rparam)
                    ' With direct print checked, the report goes to the common print routine with
                    ' 1 as its second argument and no window opens. Otherwise the viewer shows the
                    ' report in print layout at 100 percent.
                    If ChckDirectPrnt.Checked Then
                        Call TBSMODCommon.RDLC_Direct_Print(rdl.ReportViewer1.LocalReport, 1)
                    Else
                        rdl.ShowInTaskbar = True
                        rdl.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
                        rdl.ReportViewer1.ZoomMode = ZoomMode.Percent
                        rdl.ReportViewer1.ZoomPercent = 100
                        rdl.ReportViewer1.RefreshReport()
                        rdl.Show()
                    End If

                Next
            Next i

        Catch ex As Exception
            ' Reports the first failure from any label and leaves the rest unprinted.
            MsgBox(ex.Message)

        End Try
    End Function
    ''' <summary>
    ''' Reads SamplesNo for the sample whose SampNo equals the id in txtCutSlipNo.Tag. If the query
    ''' returns a table with no rows, the Rows(0) access throws and the empty Catch leaves the text
    ''' unchanged.
    ''' </summary>
    Private Sub DispPO()
        Dim wos As New Target.WovenServ.WovenService
        Dim sSql As String
        Dim dat As New DataSet
        Dim sRetData As String
        Dim Dte As String
        Dim lblsampNo As String

        Try
            sSql = "Select SamplesNo from tblSamplehdr where SampNo=" & Val(txtCutSlipNo.Tag)
            sRetData = wos.ExecuteQuery(Trim(sSql)).OuterXml
            dat = GetDataSet(sRetData, "")
            If dat.Tables.Count > 0 Then
                txtCutSlipNo.Text = Trim(dat.Tables(0).Rows(0).Item("SamplesNo"))
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' sCond starts as Nothing, which concatenates as an empty string. It gains a company filter
    ''' and a buyer filter only when those boxes already hold a non-zero id.
    ''' </summary>
    Public Sub Retrieve()
        Dim DocMst As New Xml.XmlDocument
        Dim wos As New Target.WovenServ.WovenService
        Dim dat As New DataSet
        Dim sSql As String
        Dim sCond As String
        Dim lngSampId As Long
        Dim sRetData As String
        Dim ogen As New clsGblSearch
        Dim structGen As New clsGblSearch.SampleCutSlipType

        If Val(txtCompany.Tag) <> 0 Then sCond = sCond & " And SC.Company_id=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) <> 0 Then sCond = sCond & " And SC.BuyerId=" & Val(txtBuyer.Tag)

        ' The pick returns a structure whose Ret flag says whether a cut slip was chosen. Only
        ' then are the id and the header boxes filled.
        structGen = ogen.SampleCutSlipHelp(Trim(txtCutSlipNo.Text), sCond)

        If structGen.Ret = True Then
            txtCutSlipNo.Tag = structGen.SCutSlipId
            lngSampId = Val(txtCutSlipNo.Tag)
            txtCutSlipNo.Text = structGen.SCutSlipNo
            txtCutSlipDt.Text = structGen.SCutslipDate
            txtBuyer.Tag = structGen.BuyerId
            txtBuyer.Text = structGen.Buyer
            txtSampleType.Tag = structGen.STypeId
            txtSampleType.Text = structGen.SampleType
            txtStyle.Tag = structGen.StylishId
            txtStyle.Text = structGen.Style
            txtGarDesc.Text = structGen.Garment
            txtGarDesc.Tag = structGen.GarmentId
            txtCompany.Tag = structGen.Company_id
            txtCompany.Text = structGen.Company
            txtBoxNo.Text = structGen.BoxNo
        End If

        ogen = Nothing
        structGen = Nothing


        ' lngSampId stays 0 when nothing was picked, so the grids and toolbar are left as they
        ' were.
        If Val(lngSampId) = 0 Then
            Exit Sub
        End If

        ' The header is locked and the detail area unlocked only after the grids are loaded.
        GenRetrieve(Val(lngSampId))

        Ena_Head(False)
        Ena_Det(True)
        tbrGeneral.Buttons(9).Visible = True
    End Sub
    ''' <summary>
    ''' Fills the importer from the sample header, then the agent from the buyer master. The agent
    ''' query reads txtBuyer.Tag, so the buyer must already be set.
    ''' </summary>
    Private Sub RetAgent()
        Dim wos As New Target.WovenServ.WovenService
        Dim dat As New DataSet
        Dim sSql As String
        Dim sRetData As String


        Try
            sSql = "Select Buyer as Importer,B.BuyerID as ImporterID from tblBuyerMst B,tblSamplehdr H where H.SampNo=" & Val(txtCutSlipNo.Tag) & " And B.BuyerID=H.ImporterID "
            sRetData = wos.ExecuteQuery(Trim(sSql)).OuterXml
            dat = GetDataSet(sRetData, "")
            ' The inner Try covers a result with no rows, which leaves the importer boxes
            ' unchanged. The outer Try covers failures of the query call itself.
            Try
                txtImporter.Text = Trim(dat.Tables(0).Rows(0).Item("Importer"))
                txtImporter.Tag = Val(dat.Tables(0).Rows(0).Item("ImporterId"))
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try

        'Agent

        Try
            ' The agent name comes from tblGenMst, matched through the buyer's AgentID.
            sSql = "Select AccName as Agent from tblBuyerMst B,tblGenMst G Where B.AgentID = g.AccID And B.BuyerID = " & Val(txtBuyer.Tag)
            sRetData = wos.ExecuteQuery(Trim(sSql)).OuterXml
            dat = GetDataSet(sRetData, "")
            Try
                txtAgent.Text = Trim(dat.Tables(0).Rows(0).Item("Agent"))
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads one cut slip's fabric and assortment rows into the two grids. With blnView true the
    ''' toolbar is set for viewing, and otherwise for edit or delete.
    ''' </summary>
    Private Sub GenRetrieve(ByVal lngSampCutSlipId As Long, Optional ByVal blnView As Boolean = False)

        Dim DocMst As New Xml.XmlDocument
        Dim wos As New Target.WovenServ.WovenService
        Dim dat As New DataSet
        Dim sSql As String
        Dim sRetData As String
        Dim ogen As New clsGblSearch
        Dim structGen As New clsGblSearch.SampleCutSlipType


        Me.Cursor = Cursors.WaitCursor

        Try
            ' The XML is first parsed into a DataSet only to catch a bad or failed response. On
            ' failure the cursor is restored and the grids stay untouched.
            sRetData = wos.SampleCutSlipTranRetrieve(Val(lngSampCutSlipId)).OuterXml
            Dim dtXml As New Xml.XmlDocument
            dtXml.LoadXml(sRetData)
            dat = cnvtToDs(dtXml)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try


        Dim strPath As String
        strPath = CreateFileName("SampleCutSlipRet")
        ' The same XML is parsed again through GetDataSet with a generated file name, and that
        ' result replaces the first DataSet.
        dat = GetDataSet(sRetData, strPath)

        Me.Cursor = Cursors.Default

        Dim FabDetData As System.Data.DataRow
        Dim AssortData As System.Data.DataRow

        If dat.Tables.Count <> 0 Then
            'Renaming the Tables in the dataset
            For i As Integer = 0 To dat.Tables.Count - 1 Step 2
                dat.Tables(i).TableName = dat.Tables(i + 1).Rows(0).Item(0).ToString
            Next

            'Checking if the table name matches the header table name
            Try
                If dat.Tables.Contains("SampleCutSlipFabric") Then
                    For row As Int64 = 0 To dat.Tables("SampleCutSlipFabric").Rows.Count - 1
                        FabDetData = dat.Tables("SampleCutSlipFabric").Rows(row)

                        ' Grid rows start at 1, so data row 0 fills grid row 1. Column 1 is set to
                        ' 1 on every filled row.
                        grdFabDetails.Row = row + 1
                        grdFabDetails.Col = 1
                        grdFabDetails.Text = 1

                        grdFabDetails.Col = 2
                        grdFabDetails.Text = Val(FabDetData("Brcode"))
                        ' The barcode is shown as text, and the fabric id is kept in the cell's
                        ' Tag for later use.
                        grdFabDetails.CellTag = Val(FabDetData("SFabId"))

                        grdFabDetails.Col = 3
                        grdFabDetails.Text = Trim(FabDetData("FabricType"))

                        grdFabDetails.Col = 4
                        grdFabDetails.Text = Trim(FabDetData("FabricQuaility"))

                        grdFabDetails.Col = 5
                        grdFabDetails.Text = Trim(FabDetData("FabricComposition"))

                        grdFabDetails.Col = 6
                        grdFabDetails.Text = Trim(FabDetData("GSM"))

                        grdFabDetails.Col = 7
                        grdFabDetails.Text = Trim(FabDetData("Width"))

                        grdFabDetails.Col = 8
                        grdFabDetails.Text = Trim(FabDetData("Color"))

                        grdFabDetails.Col = 9
                        grdFabDetails.Text = Trim(FabDetData("HOD"))

                        FabDetData = Nothing
                    Next
                End If
            Catch ex As NullReferenceException
            Catch ex As InvalidCastException
            End Try

        End If

        Try
            ' This block runs even when the DataSet has no tables, because Contains then returns
            ' False.
            If dat.Tables.Contains("tblSampleCutSlipAssort") Then
                For row As Int64 = 0 To dat.Tables("tblSampleCutSlipAssort").Rows.Count - 1
                    AssortData = dat.Tables("tblSampleCutSlipAssort").Rows(row)

                    GrdAssort.Row = row + 1

                    GrdAssort.Col = 1
                    GrdAssort.Text = 1

                    GrdAssort.Col = 2
                    GrdAssort.Text = Trim(AssortData("Colour"))
                    ' The colour id rides in the CellTag of the colour column. Qty and Abarcode go
                    ' through Val, so non-numeric text shows as 0.
                    GrdAssort.CellTag = Val(AssortData("SColorID"))

                    GrdAssort.Col = 3
                    GrdAssort.Text = Trim(AssortData("Size"))

                    GrdAssort.Col = 4
                    GrdAssort.Text = Val(AssortData("Qty"))

                    GrdAssort.Col = 5
                    GrdAssort.Text = Val(AssortData("Abarcode"))

                    AssortData = Nothing
                Next
            End If
        Catch ex As NullReferenceException
        Catch ex As InvalidCastException
        End Try

        ' Viewing hides toolbar button 1. Editing applies the edit-or-delete toolbar and then
        ' hides button 8.
        If blnView = True Then
            tbrGeneral.Buttons(1).Visible = False
        Else
            Call ToolbarWhenEditOrDelete(tbrGeneral)
            tbrGeneral.Buttons(8).Visible = False
        End If
    End Sub

    Private Sub txtCompany_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        ' Focus colours a box pale green, and LostFocus turns it back to white after clearing any
        ' error display.
        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtCompany_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        DisposeError()
        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtCountry_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCountry.GotFocus
        txtCountry.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtCountry_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCountry.LostFocus
        DisposeError()
        txtCountry.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtGarDesc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGarDesc.GotFocus
        txtGarDesc.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    Private Sub txtGarDesc_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGarDesc.LostFocus
        DisposeError()
        txtGarDesc.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
    Private Sub txtSampNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                Handles txtCutSlipNo.GotFocus, _
                                                                 txtBoxNo.GotFocus
        ' Focus on either the cut slip box or the box number box colours only txtCutSlipNo, and
        ' never while OpType is "New".
        If OpType <> "New" Then
            txtCutSlipNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
        End If
    End Sub

    Private Sub txtSampNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                 Handles txtCutSlipNo.LostFocus, _
                                                                  txtBoxNo.LostFocus
        txtCutSlipNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' Only in New mode, Enter or F2 runs Retrieve and then switches the toolbar to its add state.
    ''' </summary>
    Private Sub txtRepSampNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If OpType = "New" Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
                Retrieve()
                ToolbarWhenAdd(tbrGeneral)
            End If
        End If
    End Sub

    Private Sub lblFabrictype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                     Handles lblFabrictype.Click
        ' The label works as a toggle. If a company is set, a click clears it, and an empty Tag
        ' gives Val 0 on the next click. If none is set, the click opens the supplier pick.
        If Val(txtCompany.Tag) <> 0 Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        Else
            Supplier()
        End If
    End Sub
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                     Handles Label2.Click
        ' Country help opens only while no country id is stored.
        If Val(txtCountry.Tag) = 0 Then
            Countryhelp()
        End If
    End Sub

    Private Sub lblRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Works the same as Enter or F2 in the sample number box, but only in New mode.
        If OpType = "New" Then
            Retrieve()
            ToolbarWhenAdd(tbrGeneral)
        End If
    End Sub

    Private Sub OptKnitted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                Handles OptKnitted.CheckedChanged
    End Sub

    Private Sub OptWoven_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                              Handles OptWoven.CheckedChanged
    End Sub

    Private Sub OptKnitted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                     Handles OptKnitted.Click
        ' Knitted enables the knitted fabric frame and moves focus to the fabric type box, if that
        ' box is enabled. Woven disables the frame.
        KnittedFrame.Enabled = True
        If txtFabType.Enabled = True Then txtFabType.Focus()
    End Sub

    Private Sub OptWoven_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                     Handles OptWoven.Click
        KnittedFrame.Enabled = False
    End Sub

    Private Sub txtFabType_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFabType.LostFocus
        ' Leaving these fabric boxes only clears the error display. Unlike the boxes above, they
        ' have no focus colouring.
        DisposeError()
    End Sub

    Private Sub txtGSM_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGSM.LostFocus
        DisposeError()
    End Sub
    Private Sub txtWgt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWgt.LostFocus
        DisposeError()
    End Sub

End Class
