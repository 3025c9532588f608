' Builds and shows fabric-receipt labels and reloads a saved receipt into the entry grid for
' editing. FabricReceiptPrintBarcode fetches the receipt's barcodes, then the details for each
' barcode. For every detail row it renders a QR image and a Code 128 image to disk and passes both
' paths to an RDLC report that is printed directly or previewed. Retrive_Edit fills GridDetails
' from a stored procedure, keeps the result in the class field DS, and writes totals to the form.
' SupplierHelp opens a supplier search from the supplier box or its label.
Imports System.Xml
Imports System.IO
Imports ZXing
Imports Microsoft.Reporting.WinForms

Partial Public Class SamFabricReceipt
    Inherits System.Windows.Forms.Form

    'Grid column constant
    Const ColSeason As Integer = 10
    ''' <summary>
    ''' Grid column numbers used by Retrive_Edit when it fills GridDetails. Grid rows there are
    ''' 1-based, because it sets row cnt + 1 for data row cnt.
    ''' </summary>
    Const ColFabType As Integer = 12
    Const ColGSM As Integer = 15
    Const ColNoRoll As Integer = 18
    Const ColRate As Integer = 21
    Const ColRackNo As Integer = 22
    Const ColSwatchImage As Integer = 23
    Const ColViewSwatch As Integer = 24
    Const ColRemarks As Integer = 25
    Const ColBarcode As Integer = 26
    Const ColImage As Integer = 27

    ''' <summary>
    ''' Produces one 3-inch label report per detail row of every barcode on the receipt whose id is
    ''' in txtGrnNo.Tag. It returns no value; callers get only the printed or shown reports and any
    ''' message boxes.
    ''' </summary>
    Private Function FabricReceiptPrintBarcode()
        Try
            Dim xmlDoc As New XmlDocument
            Dim obj As New WovenServ.WovenService
            Dim xmlstring As String
            Dim Fbarcode As String
            Dim printstring As String = ""
            Dim DSt As New DataSet
            Dim DSt1 As New DataSet
            Dim p1 As New WovenServ.SqlParameter
            Dim p2 As New WovenServ.SqlParameter
            Dim p3 As New WovenServ.SqlParameter
            Dim p4 As New WovenServ.SqlParameter
            Dim p5 As New WovenServ.SqlParameter
            Dim p6 As New WovenServ.SqlParameter
            Dim LogoImagePath As String = ""
            Dim LogoImagePath1 As String = ""
            Dim dsData As New DataSet

            p1.ParameterName = "@FabRecId"
            p1.DbType = WovenServ.DbType.String
            p1.Value = Val(txtGrnNo.Tag)


            Dim p(0) As WovenServ.SqlParameter

            p(0) = p1

            ' GetDataSet turns the XML from the web service back into a DataSet. The next three
            ' checks stop with one message whether the result is Nothing, has no tables or has no
            ' rows.
            xmlstring = obj.FillDatasetFromProcedure("GEPRINTBARCODEFABRIC", p).OuterXml
            DSt1 = GetDataSet(xmlstring)

            If DSt1 Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If DSt1.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If DSt1.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' Each label row from GEPRINTBARCODEFABRIC gets its own lookup by barcode, and each
            ' label its own viewer form. So a receipt with three barcodes prints or previews three
            ' separate reports.
            For m As Integer = 0 To DSt1.Tables(0).Rows.Count - 1

                Fbarcode = Trim(DSt1.Tables(0).Rows(m).Item("barcode"))

                ' The same p2 object is reused for every barcode, and only its value changes per
                ' iteration.
                p2.ParameterName = "@Fbarcode"
                p2.DbType = WovenServ.DbType.Int64
                p2.Value = Trim(Fbarcode)

                Dim aa1(0) As WovenServ.SqlParameter

                aa1(0) = p2

                xmlstring = obj.FillDatasetFromProcedure("GETBARCODEFABRIC", aa1).OuterXml
                DSt = GetDataSet(xmlstring)

                Dim qrcodestr As String

                Dim qrbarcode As New BarcodeLib.Barcode.QRCode


                ' A barcode that returns no detail rows is skipped, and the remaining barcodes
                ' are still printed. No message is shown.
                If DSt.Tables.Count = 0 Then
                    Continue For
                End If

                If DSt.Tables(0).Rows.Count = 0 Then
                    Continue For
                End If


                ' Each detail row gets its own viewer. A barcode with two detail rows therefore
                ' yields two reports.
                For S As Integer = 0 To DSt.Tables(0).Rows.Count - 1
                    Dim rptA4 As New frmRDLCReportViewer
                    Dim NewReportPathA4 As String = Application.StartupPath & "\RDLC\barcodeprnt3inch.rdlc"
                    rptA4.ReportViewer1.LocalReport.ReportPath = NewReportPathA4
                    ' Every header field except Division is read from row 0, and Division is read
                    ' from row S. Repeated labels for one barcode differ in the QR text only by
                    ' Division, while the report itself is bound to the whole table at the data
                    ' source step.
                    Dim grnNo As String = DSt.Tables(0).Rows(0).Item("Grn_no").ToString
                    Dim grndate As String = DSt.Tables(0).Rows(0).Item("Grn_date").ToString
                    Dim Buyer As String = DSt.Tables(0).Rows(0).Item("Buyer").ToString
                    Dim BuyerGroupname As String = DSt.Tables(0).Rows(0).Item("BuyerGroupName").ToString
                    Dim Style As String = DSt.Tables(0).Rows(0).Item("Style").ToString
                    Dim SampleType As String = DSt.Tables(0).Rows(0).Item("SampleType").ToString
                    ' Qty_Received and FabricType are converted without ToString. A DBNull in
                    ' either of them throws, and the outer Catch shows the message and stops the
                    ' remaining labels.
                    Dim HOD As String = DSt.Tables(0).Rows(0).Item("HOD").ToString
                    Dim Season As String = DSt.Tables(0).Rows(0).Item("Season").ToString
                    Dim qty_Received As String = DSt.Tables(0).Rows(0).Item("Qty_Received")
                    Dim FabComposition As String = DSt.Tables(0).Rows(0).Item("FabComp").ToString
                    Dim FabricType As String = DSt.Tables(0).Rows(0).Item("FabricType")
                    Dim GSM As String = DSt.Tables(0).Rows(0).Item("GSM").ToString
                    Dim Color As String = DSt.Tables(0).Rows(0).Item("Color").ToString
                    Dim Uom As String = Format(DSt.Tables(0).Rows(0).Item("Qty_Received"), "0.00")
                    Dim UomDesc As String = DSt.Tables(0).Rows(0).Item("UOMDesc").ToString
                    Dim ChallanRef As String = DSt.Tables(0).Rows(0).Item("ChallanRef").ToString

                    Dim Receiveddate As String = DSt.Tables(0).Rows(0).Item("Receiveddate").ToString

                    Dim Division As String = DSt.Tables(0).Rows(S).Item("Division").ToString
                    Dim NoofRoll As String = DSt.Tables(0).Rows(0).Item("NoofRoll").ToString
                    printstring = ""
                    ' This is the QR payload: a leading tab, then fields separated by a comma and
                    ' a tab, ending with a newline. Three pairs use a dash and a tab instead:
                    ' FabricType with GSM, qty with UOM, and UOM with roll count. For example,
                    ' FabricType "Knit" and GSM "180" give "Knit-<tab>180,<tab>". The
                    ' purchase-order part is written as "PONO- " followed by ChallanRef.
                    printstring = printstring & "" & vbTab & "" & grnNo & ",	" & grndate & ",	" & Buyer & ",	" & SampleType & ",	" & Style & ",	" & Season & ",	" & FabricType & "-	" & GSM & ",	" & FabComposition & ",	" & Color & ",	" & qty_Received & "-	" & UomDesc & "-	" & NoofRoll & ",	" & BuyerGroupname & ",	PONO- " & ChallanRef & ",	" & Receiveddate & ",	" & Division & ",	" & HOD & "	" & vbNewLine
                    Dim encodingOptions As New ZXing.QrCode.QrCodeEncodingOptions()
                    Dim qr As New ZXing.BarcodeWriter()
                    ' Margin is 2 modules. Error correction L is ZXing's lowest level, so more of
                    ' the long payload fits in a smaller symbol.
                    encodingOptions.Margin = 2
                    encodingOptions.ErrorCorrection = ZXing.QrCode.Internal.ErrorCorrectionLevel.L
                    qr.Format = ZXing.BarcodeFormat.QR_CODE
                    qr.Options = encodingOptions
                    ' _barcodeWriter, not qr, is the writer that actually renders the image below.
                    Dim _barcodeWriter = New BarcodeWriter()
                    _barcodeWriter.Options = encodingOptions
                    _barcodeWriter.Format = ZXing.BarcodeFormat.QR_CODE
                    ' A failure deleting or writing the QR image is shown, and the logo is used
                    ' instead of the QR for that label.
                    Dim qrSaved As Boolean = False
                    Try
                        Using qrImage = _barcodeWriter.Write(printstring.ToString())
                            Using bitmap = New Bitmap(qrImage)
                                ' Every label writes the same temp file name, so the file only
                                ' ever holds the most recent label's QR.
                                IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "QR1Code.png"))
                                bitmap.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "QR1Code.png"))
                            End Using
                        End Using
                        qrSaved = True
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                    Dim Rparam1 As New ReportParameter
                    Rparam1.Name = "QRCODE"
                    ' The "File:" prefix gives the path as a file URI. The report can load it only
                    ' because EnableExternalImages is turned on before the parameters are set.
                    LogoImagePath = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "QR1Code.png")
                    If qrSaved AndAlso File.Exists(LogoImagePath) Then
                        LogoImagePath = "File:" & LogoImagePath
                        Rparam1.Values.Add(LogoImagePath)
                    Else
                        LogoImagePath = Application.StartupPath & "\Images\Logo.jpeg"
                        If File.Exists(LogoImagePath) Then
                            LogoImagePath = "File:" & LogoImagePath
                            Rparam1.Values.Add(LogoImagePath)
                        End If
                    End If

                    Dim Rparam2 As New ReportParameter

                    Dim queryString As String
                    queryString = Fbarcode
                    ' The linear barcode encodes only the trimmed barcode value as Code 128. It
                    ' uses 1-pixel bars 80 pixels tall with 5-pixel margins on every side, and it
                    ' overwrites ms3.png in the startup folder for each label.
                    Dim linear As New BarcodeLib.Barcode.Linear
                    linear.Type = BarcodeLib.Barcode.BarcodeType.CODE128
                    linear.Data = queryString
                    linear.UOM = BarcodeLib.Barcode.UnitOfMeasure.PIXEL
                    linear.Rotate = BarcodeLib.Barcode.RotateOrientation.ROTATE_0
                    linear.BarWidth = 1
                    linear.BarHeight = 80
                    linear.LeftMargin = 5
                    linear.RightMargin = 5
                    linear.TopMargin = 5
                    linear.BottomMargin = 5
                    linear.drawBarcode(Application.StartupPath & "\\ms3.png")

                    Rparam2.Name = "BARCODE"
                    LogoImagePath1 = Application.StartupPath & "\ms3.png"
                    If File.Exists(LogoImagePath1) Then
                        LogoImagePath1 = "File:" & LogoImagePath1
                        Rparam2.Values.Add(LogoImagePath1)
                    Else
                        LogoImagePath1 = Application.StartupPath & "\Images\Logo.jpeg"
                        If File.Exists(LogoImagePath1) Then
                            LogoImagePath1 = "File:" & LogoImagePath1
                            Rparam2.Values.Add(LogoImagePath1)
                        End If

                    End If


                    Dim paramList As New List(Of ReportParameter)
                    paramList.Add(Rparam1)
                    paramList.Add(Rparam2)
                    rptA4.ReportViewer1.LocalReport.EnableExternalImages = True
                    ' The name "Barcodefabircreceipt_Barcode" must match the dataset name inside
                    ' barcodeprnt3inch.rdlc, or the report has no data.
                    rptA4.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Barcodefabircreceipt_Barcode", DSt.Tables(0)))
                    rptA4.ReportViewer1.LocalReport.SetParameters(paramList)

                    ' Direct print hands the local report to RDLC_Direct_Print and then disposes
                    ' the hidden viewer. Preview instead shows a non-modal window at 100% in print
                    ' layout. Because the loops keep running, several preview windows can be open
                    ' at once.
                    If ChkDirectPrint.Checked = True Then
                        RDLC_Direct_Print(rptA4.ReportViewer1.LocalReport, 1)
                        rptA4.Dispose()

                    Else
                        rptA4.ShowInTaskbar = True
                        rptA4.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
                        rptA4.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
                        rptA4.ReportViewer1.ZoomPercent = 100
                        rptA4.ReportViewer1.RefreshReport()
                        rptA4.Show()
                    End If

                Next
            Next

        Catch ex As Exception
            ' Any exception not caught by the inner Try lands here. It ends all remaining barcodes
            ' and rows, not just the current one.
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Loads the receipt identified by grnid and writes one grid row per data row. Most cells show
    ''' a name in Text and keep the matching id in CellTag. It also sums the received quantities and
    ''' the rates into the two total boxes.
    ''' </summary>
    Private Sub Retrive_Edit(ByVal grnid As Long)
        Try
            Dim ActualRecQty As Double
            Dim ActualRecAmt As Double
            Dim ActualTotQty As Double = 0
            Dim ActualTotAmt As Double = 0
            Dim RQty As Double = 0
            Dim BRQty As Double = 0


            Dim xmlDoc As New XmlDocument
            Dim obj As New WovenServ.WovenService
            Dim xmlstring As String
            Dim p1 As New WovenServ.SqlParameter
            p1.ParameterName = "@FabRecid"

            p1.DbType = WovenServ.DbType.Int64
            p1.Value = Val(grnid)


            Dim p(0) As WovenServ.SqlParameter

            p(0) = p1

            xmlstring = obj.FillDatasetFromProcedure("uspFabricReceiptRetrieveEdit", p).OuterXml
            ' DS is not declared locally, so the loaded table remains available to other members
            ' of the form after this returns.
            DS = GetDataSet(xmlstring)

            ' With no tables, Tables(0) throws and the Catch shows the message before the grid
            ' is touched.
            If DS Is Nothing Then Exit Sub
            If DS.Tables.Count < 0 Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub

            With GridDetails
                ' Setting MaxRows to the data row count trims the grid to exactly these rows.
                .MaxRows = DS.Tables(0).Rows.Count
                For cnt As Integer = 0 To DS.Tables(0).Rows.Count - 1
                    .Row = cnt + 1
                    .Col = 1
                    ' Every loaded row gets "1" in column 1.
                    .Text = 1

                    .Row = cnt + 1
                    .Col = 3
                    ' Trim of a DBNull throws. The Catch then shows the message, and filling stops
                    ' at that row with both totals unset.
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("BuyerGroupName"))
                    .CellTag = Val(DS.Tables(0).Rows(cnt).Item("BuyerGrp"))


                    .Row = cnt + 1
                    .Col = 2
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("Buyer"))
                    .CellTag = Val(DS.Tables(0).Rows(cnt).Item("BuyerId"))

                    .Row = cnt + 1
                    .Col = 6
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("Style"))
                    ' The Style cell keeps Ipo_No as its tag, and the next column shows the same
                    ' Ipo_No with Orderid as its tag.
                    .CellTag = Trim(DS.Tables(0).Rows(cnt).Item("Ipo_No"))

                    .Row = cnt + 1
                    .Col = 7
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("Ipo_No"))
                    .CellTag = Val(DS.Tables(0).Rows(cnt).Item("Orderid"))

                    .Row = cnt + 1
                    .Col = 8
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("Orderref"))

                    .Row = cnt + 1
                    .Col = 9
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("ModelRef"))
                    .Row = cnt + 1
                    .Col = 4
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("Division"))
                    .CellTag = Val(DS.Tables(0).Rows(cnt).Item("DivisionId"))

                    .Row = cnt + 1
                    .Col = ColSeason
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("Season"))
                    .CellTag = Val(DS.Tables(0).Rows(cnt).Item("Seasonid"))

                    .Row = cnt + 1
                    .Col = ColHOD
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("HOD"))
                    .CellTag = Val(DS.Tables(0).Rows(cnt).Item("Sno"))

                    .Row = cnt + 1
                    .Col = 5
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("SampleType"))

                    .Row = cnt + 1
                    .Col = ColFabType
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("FabricTypeNew"))

                    .Row = cnt + 1
                    .Col = ColFabQuality
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("FabricType"))
                    .CellTag = Val(DS.Tables(0).Rows(cnt).Item("fabTypeId"))

                    .Row = cnt + 1
                    .Col = ColFabComposition
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("FabComp"))
                    .CellTag = Val(DS.Tables(0).Rows(cnt).Item("FabComId"))

                    .Row = cnt + 1
                    .Col = ColGSM
                    .Text = Val(DS.Tables(0).Rows(cnt).Item("GSM"))

                    .Row = cnt + 1
                    .Col = 16
                    .Text = Val(DS.Tables(0).Rows(cnt).Item("Width"))

                    .Row = cnt + 1
                    .Col = Colcolor
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("Color"))

                    .Row = cnt + 1
                    .Col = ColNoRoll
                    .Text = Val(DS.Tables(0).Rows(cnt).Item("NoofRoll"))

                    .Row = cnt + 1
                    .Col = ColRecQty
                    ' "0.000#" shows at least three and at most four decimals. For example, 12.5
                    ' shows as "12.500" and 1.23456 as "1.2346".
                    .Text = Format(Val(DS.Tables(0).Rows(cnt).Item("Qty_Received")), "0.000#")
                    ActualRecQty = ActualRecQty + Val(DS.Tables(0).Rows(cnt).Item("Qty_Received"))

                    .Row = cnt + 1
                    .Col = ColRate
                    .Text = Format(Val(DS.Tables(0).Rows(cnt).Item("Rate")), "0.000#")
                    ' The total adds the Rate values themselves, not rate times quantity. Rates of
                    ' 10 and 15.5 give a total of "25.500".
                    ActualRecAmt = ActualRecAmt + Val(DS.Tables(0).Rows(cnt).Item("Rate"))

                    .Row = cnt + 1
                    .Col = ColUOM
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("UOMDesc"))
                    .CellTag = Val(DS.Tables(0).Rows(cnt).Item("uomid"))

                    .Row = cnt + 1
                    .Col = ColRackNo
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("Store_No"))

                    .Row = cnt + 1
                    .Col = ColRemarks
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("Remarks"))

                    .Row = cnt + 1
                    .Col = ColViewSwatch
                    ' The view-swatch cell carries the detail row id in its tag and has no text.
                    .CellTag = Val(DS.Tables(0).Rows(cnt).Item("FabRecDtlid"))

                    ' isEdit is only ever cleared here, never set. One row with an issued quantity
                    ' above zero leaves the whole receipt flagged as not editable.
                    If Val(DS.Tables(0).Rows(cnt).Item("updateIssQty")) > 0 Then isEdit = False

                    .Row = cnt + 1
                    .Col = ColBarcode
                    .Text = Trim(DS.Tables(0).Rows(cnt).Item("Fbarcode"))


                Next
            End With

            ' "#0.000" always shows at least one integer digit and three decimals. An empty total
            ' shows as "0.000".
            txtTotRate.Text = Format(ActualRecAmt, "#0.000")

            txtTotRecQty.Text = Format(ActualRecQty, "#0.000")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Delegates to OpenSwatchImage with no extra work.
    ''' </summary>
    Private Sub DownloadImage()


        OpenSwatchImage()
    End Sub

    ''' <summary>
    ''' Opens the general search over suppliers, pre-filled with the current supplier text. It then
    ''' writes the chosen name and numeric id back into the box and moves focus to the challan
    ''' reference.
    ''' </summary>
    Private Sub SupplierHelp()
        Dim cGblSearch As New clsGblSearch
        Dim cResult As clsGblSearch.GenMasterType = Nothing

        Dim WisHere As String

        ' WisHere starts as Nothing, so the filter becomes just the AccType clause limiting
        ' results to types F and U.
        WisHere = WisHere & " And AccType in ('F','U')"

        cResult = cGblSearch.GeneralMaster(WisHere, "Suppliers", Trim(txtSupplier.Text))

        txtSupplier.Text = Trim(cResult.AccName)
        txtSupplier.Tag = Val(cResult.AccId)
        txtChellanRef.Focus()

    End Sub

    Private Sub txtSupplier_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplier.KeyDown
        ' Either F2 or Enter in the supplier box opens the search.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            SupplierHelp()
        End If
    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click
        ' Clicking the label builds an F2 key event so it takes the same path as pressing F2 in
        ' the supplier box.
        Dim objE As New KeyEventArgs(Keys.F2)
        txtSupplier_KeyDown1(sender, objE)

    End Sub



    Private Sub GridDetails_CausesValidationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDetails.CausesValidationChanged

    End Sub



End Class
