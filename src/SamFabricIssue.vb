' Runs a Windows Forms screen for recording fabric issues against earlier fabric receipts: adding,
' editing, deleting and printing an issue note through the WovenServ web service. The toolbar
' handler sets OpType. Save, GDNHelp, SupplierHelp and the swatch button check it before acting.
' Grid rows are filled by the receipt and barcode lookups or by reloading a saved issue. Hidden
' ids are kept in cell tags, and Save reads them back from those cells. Save sends the selected
' rows to the service as a two-table dataset. Printing either renders a single issue note or one
' label per barcode, with QR and linear barcode images written to disk and passed to an RDLC
' report as external image parameters.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Xml


Public Class SamFabricIssue

    ''' <summary>
    ''' Working dataset built by Save; it is recreated on every save, so nothing carries over
    ''' between saves.
    ''' </summary>
    Dim FabricDs As DataSet
    ''' <summary>
    ''' Reused for two tables in turn: Save first builds the header table in it, then replaces it
    ''' with the detail table.
    ''' </summary>
    Dim FabricDt As DataTable
    ''' <summary>
    ''' Row being filled in Save, first for the header and then once for each ticked grid row.
    ''' </summary>
    Dim FaricDr As DataRow
    ''' <summary>
    ''' Last swatch image decoded by the grid button handler, before Compress scales it for display.
    ''' </summary>
    Dim TempImg As Image

    ''' <summary>
    ''' Current mode of the form: empty while browsing, or "New", "Edit" or "Delete". Save writes it
    ''' into every header and detail row, and several handlers refuse to act unless it has the
    ''' expected value.
    ''' </summary>
    Dim OpType As String

    ''' <summary>
    ''' One-based column positions in GridDetails. Some code uses the literal values instead (2, 3,
    ''' 5 and 23 for ColBarcode, ColChallanRef, ColIPONo and ColIssueToStyle), so moving a column
    ''' means updating those literals as well as the constant.
    ''' </summary>
    Private Const ColSel As Integer = 1
    Private Const ColBarcode As Integer = 2
    ''' <summary>
    ''' Besides its text, this column's cell tag holds the receipt id (FabRecid) that Save sends
    ''' back.
    ''' </summary>
    Private Const ColChallanRef As Integer = 3
    Private Const ColIRecDate As Integer = 4
    ''' <summary>
    ''' This column's cell tag holds the receipt detail id (FabRecDtlid). Save reads it as column 5,
    ''' and the swatch lookup uses it too.
    ''' </summary>
    Private Const ColIPONo As Integer = 5
    Private Const ColOrderRef As Integer = 6
    Private Const ColModelRef As Integer = 7
    Private Const ColSampleType As Integer = 8
    Private Const ColFabType As Integer = 9
    Private Const ColFabQuality As Integer = 10
    ''' <summary>
    ''' This column's cell tag holds the Sno value, which the swatch lookup passes as its part id.
    ''' </summary>
    Private Const ColFabCompos As Integer = 11
    Private Const ColGsm As Integer = 12
    Private Const ColWidth As Integer = 13
    Private Const ColColor As Integer = 14
    Private Const ColQtyRec As Integer = 15
    Private Const ColAlredyIssueQty As Integer = 16
    ''' <summary>
    ''' Holds the quantity still available. HeaderValidate_ToSave will not let the issue quantity go
    ''' above this value.
    ''' </summary>
    Private Const ColStockQty As Integer = 17
    Private Const ColIssueQty As Integer = 18
    Private Const ColUOM As Integer = 19
    Private Const ColStoreNo As Integer = 20
    Private Const ColSwatchImage As Integer = 21
    Private Const ColIssueToIpo As Integer = 22
    Private Const ColIssueToStyle As Integer = 23
    Private Const ColRemarks As Integer = 24


    ''' <summary>
    ''' Drives the whole form from the toolbar by matching each button's Tag string. Add and Edit
    ''' only unlock controls and set OpType. Save and Delete both go through Save, which reads
    ''' OpType. Mode and Print ask for confirmation first, and Help opens the issue lookup.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' ClearText resets OpType to empty, so "New" has to be set after this call, not
                ' before it.
                ClearText()
                OpType = "New"
                txtCompany.Text = gblCompDet.Company
                txtCompany.Tag = gblCompDet.CompanyId
                txtPrepared.Text = gblUserName
                txtPrepared.Tag = gblUserId
                Ena_Head(True)
                ' The issue number box is locked while adding. For a new issue, Save puts the id
                ' returned by the service into its tag.
                txtGdnNo.Enabled = False
                txtRemarks.Enabled = True
                ToolbarWhenAdd(tbrGeneral)
                GridDetails.Enabled = True
                txtIssueTo.Focus()
                ' The with-image print choice is hidden while adding and shown again in Edit mode
                ' and after ClearText.
                rbWithImage.Visible = False
            Case "Edit"
                OpType = "Edit"
                GridDetails.Enabled = True
                ToolbarWhenAdd(tbrGeneral)
                txtRemarks.Enabled = True
                txtIssueTo.Enabled = True
                rbWithImage.Visible = True
            Case "Delete"
                ' Delete calls Save with OpType "Delete", so header validation is skipped, but the
                ' header and ticked grid rows are still sent.
                If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                OpType = "Delete"
                Save()
            Case "Exit" : Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                ' Mode throws away unsaved work by going back to the initial browse state through
                ' Init.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()
            Case "Print"
                If MsgBox("Do U Want To Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' The checkbox picks label printing for each barcode over the full issue note
                ' report.
                If CheckBarcode.Checked = True Then
                    FabricIssuePrintBarcode()
                Else
                    FabricIssuePrint()
                End If

            Case "Help"
                GDNHelp()
        End Select
    End Sub

    ''' <summary>
    ''' Locks or unlocks every header control together. GDNHelp locks them after loading a saved
    ''' issue, and Add and Init unlock them.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtCompany.Enabled = Ena
        txtIssueTo.Enabled = Ena
        txtRemarks.Enabled = Ena
        txtPrepared.Enabled = Ena
        txtGdnNo.Enabled = Ena
        dtpGdNDate.Enabled = Ena
        dtpEntryDate.Enabled = Ena
    End Sub

    ''' <summary>
    ''' Prints one label for each barcode of the loaded issue. It first asks the service for the
    ''' issue's barcodes, then fetches each barcode's details, builds QR and linear barcode images
    ''' on disk, and shows or prints an RDLC label. Any error stops the remaining labels and is
    ''' shown in a message box.
    ''' </summary>
    Private Function FabricIssuePrintBarcode()
        Dim str, imagepath, Gdn_no As String

        Try

            Dim XMLDoc As New XmlDocument
            Dim obj As New WovenServ.WovenService
            Dim gsmCaption As String = ""
            Dim DsSearch As New DataSet
            Dim DsRet As New DataSet
            Dim prmFabricIssue_Id As New WovenServ.SqlParameter
            Dim prmBarcode As New WovenServ.SqlParameter
            Dim prmCompany_Id As New WovenServ.SqlParameter
            Dim prmFiscal_year As New WovenServ.SqlParameter
            Dim prmFromdate As New WovenServ.SqlParameter
            Dim prmTodate As New WovenServ.SqlParameter
            Dim Str1 As String = ""
            Dim RetXML As String = ""
            Dim ds1 As New DataSet

            ' The issue id is taken from the issue number box's tag. It is 0 when nothing has been
            ' loaded, and then the lookup is expected to find no rows.
            prmFabricIssue_Id.ParameterName = "@FabRecId"
            prmFabricIssue_Id.DbType = WovenServ.DbType.String
            prmFabricIssue_Id.Value = Val(txtGdnNo.Tag)

            Dim params() As WovenServ.SqlParameter = {prmFabricIssue_Id}
            RetXML = obj.FillDatasetFromProcedure("GETISSUEPRINTBARCODEFABRIC", params).OuterXml
            DsSearch = modCommon.GetDataSet(RetXML, "")

            ' Three separate checks cover a missing dataset, a dataset with no tables and an empty
            ' first table. Each one shows the same message and leaves through Exit Try.
            If DsSearch Is Nothing Then
                MsgBox("Records Not Found",, Nothing) : Exit Try
            End If

            If DsSearch.Tables.Count = 0 Then
                MsgBox("Records Not Found",, Nothing) : Exit Try
            End If

            If DsSearch.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found",, Nothing) : Exit Try
            End If

            '-------------------PRINT EACH BARCODE IN SPECIFIC FORMAT---------------------------
            Dim imageQR1 As System.Drawing.Bitmap

            ' Each row of the first table gives one barcode. The inner query for that barcode
            ' decides how many labels are produced.
            For i = 0 To DsSearch.Tables(0).Rows.Count - 1
                Gdn_no = Trim(DsSearch.Tables(0).Rows(i).Item("barcode"))

                ' The same parameter object is reused on every pass with a new value, and a fresh
                ' array wraps it for each call.
                prmBarcode.ParameterName = "@Fbarcode"
                prmBarcode.DbType = WovenServ.DbType.Int64
                prmBarcode.Value = Trim(Gdn_no)

                Dim params1() As WovenServ.SqlParameter = {prmBarcode}

                RetXML = obj.FillDatasetFromProcedure("GETBARCODEFABRICIssue", params1).OuterXml
                DsRet = GetDataSet(RetXML, "")

                Dim xx As New BarcodeLib.Barcode.QRCode
                ' A barcode with an empty result is skipped, and later barcodes are still printed.
                If DsRet.Tables.Count = 0 Then Continue For
                If DsRet.Tables(0).Rows.Count = 0 Then Continue For
                ' One label report is created for each detail row. Every report binds the whole
                ' detail table, and all header fields come from row 0 except Division, which comes
                ' from row k.
                For k As Integer = 0 To DsRet.Tables(0).Rows.Count - 1
                    Dim rptBth As New frmRDLCReportViewer
                    Dim rptPath As String
                    ' The label layout is read from the RDLC folder under the application's
                    ' startup path, so that file has to ship with the program.
                    rptPath = System.Windows.Forms.Application.StartupPath & "\RDLC\barcodeprnt3inch" & ".rdlc"
                    rptBth.ReportViewer1.LocalReport.ReportPath = rptPath

                    Dim orderrefno As String = DsRet.Tables(0).Rows(0).Item("Gdn_no").ToString
                    Dim date1 As String = DsRet.Tables(0).Rows(0).Item("Gdn_date").ToString
                    Dim BUYERR As String = DsRet.Tables(0).Rows(0).Item("Buyer").ToString
                    Dim BUYERGROUP As String = DsRet.Tables(0).Rows(0).Item("BuyerGroupName").ToString
                    Dim STYLEE As String = DsRet.Tables(0).Rows(0).Item("Style").ToString
                    Dim SAMPLETYPEE As String = DsRet.Tables(0).Rows(0).Item("SampleType").ToString
                    Dim HOD As String = DsRet.Tables(0).Rows(0).Item("HOD").ToString
                    Dim SEASON As String = DsRet.Tables(0).Rows(0).Item("Season").ToString
                    Dim RETURNED As String = DsRet.Tables(0).Rows(0).Item("Qty_Received")
                    Dim Fabcomp As String = DsRet.Tables(0).Rows(0).Item("FabComp").ToString
                    Dim Fabtype As String = DsRet.Tables(0).Rows(0).Item("FabricType")
                    Dim ChallanRef As String = DsRet.Tables(0).Rows(0).Item("ChallanRef").ToString
                    Dim GSM As String = DsRet.Tables(0).Rows(0).Item("GSM").ToString
                    Dim COLOR As String = DsRet.Tables(0).Rows(0).Item("Color").ToString
                    ' The received quantity appears twice in the QR text: unformatted in RETURNED,
                    ' and here with two decimals for the quto variable. For example, 12.5 becomes
                    ' "12.50".
                    Dim quto As String = Format(DsRet.Tables(0).Rows(0).Item("Qty_Received"), "0.00")
                    Dim unitt As String = DsRet.Tables(0).Rows(0).Item("UOMDesc").ToString
                    Dim FabricReceivedDate As String = DsRet.Tables(0).Rows(0).Item("Receiveddate").ToString
                    Dim division As String = DsRet.Tables(0).Rows(k).Item("Division").ToString
                    Dim Noofrolll As String = DsRet.Tables(0).Rows(0).Item("NoofRoll").ToString

                    str = ""
                    ' The QR payload is a flat text record: each field is preceded by a tab and
                    ' followed by a comma. Fabric type and GSM, and quantity, unit and roll count,
                    ' are joined with dashes instead of commas, and the record ends with a CRLF.
                    str = str & vbTab & orderrefno & "," & vbTab & date1 & "," & vbTab & BUYERR & "," & vbTab & SAMPLETYPEE & "," & vbTab & STYLEE & "," & vbTab & SEASON & "," & vbTab & Fabtype & "-" & vbTab & GSM & "," & vbTab & Fabcomp & "," & vbTab & COLOR & "," & vbTab & RETURNED & "-" & vbTab & unitt & "-" & vbTab & Noofrolll & "," & vbTab & BUYERGROUP & "," & vbTab & "PONO- " & ChallanRef & "," & vbTab & FabricReceivedDate & "," & vbTab & division & "," & vbTab & HOD & vbTab & vbCrLf

                    Dim encodingOptionsLarg As New ZXing.QrCode.QrCodeEncodingOptions
                    Dim qcode As New ZXing.BarcodeWriter
                    ' A margin of 2 and the lowest error-correction level L are used, which keeps
                    ' the QR smaller for a long text payload.
                    encodingOptionsLarg.Margin = 2
                    encodingOptionsLarg.ErrorCorrection = ZXing.QrCode.Internal.ErrorCorrectionLevel.L

                    qcode.Format = ZXing.BarcodeFormat.QR_CODE
                    qcode.Options = encodingOptionsLarg

                    Dim rvc As New ZXing.BarcodeWriter
                    rvc.Options = encodingOptionsLarg
                    rvc.Format = ZXing.BarcodeFormat.QR_CODE

                    ' A failure here is shown, and the logo is used instead of the QR for that label.
                    Dim qrSaved As Boolean = False
                    Try

                        ' The writer's bitmap is copied into imageQR1 and saved under a fixed name
                        ' in the temp folder. The old file is deleted first, so every label
                        ' overwrites the previous label's QR image.
                        Using qrImage = rvc.Write(str.ToString)
                            imageQR1 = New System.Drawing.Bitmap(qrImage)
                            Using imageQR1
                                IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "QR1Code.png"))
                                imageQR1.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "QR1Code.png"))
                            End Using
                        End Using
                        qrSaved = True

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                    '-----------------------------------------------QR Code---------------------------------------------------------
                    Dim parameter7 As New Microsoft.Reporting.WinForms.ReportParameter
                    parameter7.Name = "QRCODE"
                    str = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "QR1Code.png")
                    ' Report images are passed as "File:" paths, which only work because
                    ' EnableExternalImages is set further down. If the QR was not written, the
                    ' logo from the Images folder is used, and if that is missing too the
                    ' parameter is left with no value.
                    If qrSaved AndAlso System.IO.File.Exists(str) = True Then
                        str = "File:" & str
                        parameter7.Values.Add(str)
                    Else
                        str = System.Windows.Forms.Application.StartupPath & "\Images\Logo.jpeg"


                        If System.IO.File.Exists(str) Then
                            str = "File:" & str
                            parameter7.Values.Add(str)
                        End If
                    End If

                    '-----------------------------------------------Barcode---------------------------------------------------------
                    Dim parameter6 As New Microsoft.Reporting.WinForms.ReportParameter

                    'barcode generation
                    Dim BBarcode_8_2 As String = Gdn_no
                    Dim LnrBarcode_8_2 As New BarcodeLib.Barcode.Linear
                    ' The linear symbology is chosen by casting a numeric value to BarcodeType
                    ' instead of using a named member.
                    LnrBarcode_8_2.Type = CType(7, BarcodeLib.Barcode.BarcodeType)

                    LnrBarcode_8_2.Data = BBarcode_8_2

                    'Barcode Size
                    LnrBarcode_8_2.UOM = BarcodeLib.Barcode.UnitOfMeasure.PIXEL
                    LnrBarcode_8_2.Rotate = BarcodeLib.Barcode.RotateOrientation.ROTATE_0
                    ' Sizes are in pixels: 1-pixel bars, 80 pixels high, with a 5-pixel margin on
                    ' every side.
                    LnrBarcode_8_2.BarWidth = 1
                    LnrBarcode_8_2.BarHeight = 80
                    LnrBarcode_8_2.LeftMargin = 5
                    LnrBarcode_8_2.RightMargin = 5
                    LnrBarcode_8_2.TopMargin = 5
                    LnrBarcode_8_2.BottomMargin = 5

                    ' The linear barcode is written to ms3.png in the startup folder; the doubled
                    ' separator in the path only adds an empty segment. The next block reads the
                    ' same file back by a path without the doubled separator.
                    LnrBarcode_8_2.drawBarcode(Application.StartupPath & "\" & "\" & "ms3.png")

                    'code to show barcode
                    parameter6.Name = "BARCODE"
                    imagepath = System.Windows.Forms.Application.StartupPath & "\ms3.png"
                    ' The same fallback as the QR image: the logo is used if ms3.png is missing,
                    ' and the parameter is left empty if both are missing.
                    If System.IO.File.Exists(imagepath) = True Then
                        imagepath = "File:" & imagepath
                        parameter6.Values.Add(imagepath)
                    Else
                        imagepath = System.Windows.Forms.Application.StartupPath & "\Images\Logo.jpeg"

                        If System.IO.File.Exists(imagepath) Then
                            imagepath = "File:" & imagepath
                            parameter6.Values.Add(imagepath)
                        End If
                    End If
                    '-----------------------------------------------------------------------------------------------------------------------------
                    Dim reportparameterr As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

                    reportparameterr.Add(parameter7)
                    reportparameterr.Add(parameter6)


                    rptBth.ReportViewer1.LocalReport.EnableExternalImages = True
                    ' The data source name has to match the dataset name defined inside the label
                    ' RDLC, or the report will not bind.
                    rptBth.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Barcodefabircreceipt_Barcode", DsRet.Tables(0)))
                    rptBth.ReportViewer1.LocalReport.SetParameters(reportparameterr)

                    ' Direct printing sends one copy and disposes the viewer at once. Otherwise
                    ' each label opens its own preview window at 100 percent in print layout.
                    If ChckDirectPrnt.Checked = True Then
                        RDLC_Direct_Print(rptBth.ReportViewer1.LocalReport, 1)
                        rptBth.Dispose()
                    Else
                        rptBth.ShowInTaskbar = True
                        rptBth.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
                        rptBth.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
                        rptBth.ReportViewer1.ZoomPercent = 100
                        rptBth.ReportViewer1.RefreshReport()
                        rptBth.Show()
                    End If

                Next
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Function
 
    ''' <summary>
    ''' Returns the form to browse mode: ClearText resets the fields and OpType, the header is
    ''' unlocked, and the toolbar gets its load-time state.
    ''' </summary>
    Private Sub Init()
        ClearText()
        Ena_Head(True)
        ToolbarWhenLoad(tbrGeneral)
    End Sub

    ''' <summary>
    ''' Saves, updates or deletes an issue by building a dataset named "FabricIssue" with a one-row
    ''' header table and a detail table of the ticked grid rows. It serialises the dataset with
    ''' GetXMLDoc and passes it to FabricIssueSave. The table and column names become the XML the
    ''' service receives, so renaming any of them changes what is sent.
    ''' </summary>
    Private Function Save()
        Dim intCounter As Short
        Dim FabRecSave As New WovenServ.WovenService
        Dim retValSave As String

        If OpType <> "Delete" Then
            ' Only New and Edit are validated. Validation failing stops the save before anything
            ' is built.
            If Not HeaderValidate_ToSave() Then Exit Function
        End If

        FabricDs = New DataSet("FabricIssue")
        FabricDt = New DataTable("tblFabricIssueHdr")
        With FabricDt
            .Columns.Add("FabricIssue_id", Type.GetType("System.Int64"))
            .Columns.Add("Company_id", Type.GetType("System.Int64"))
            .Columns.Add("Issue_to", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("Gdn_no", Type.GetType("System.String"))
            .Columns.Add("Gdn_date", Type.GetType("System.String"))
            .Columns.Add("Created_by", Type.GetType("System.Int64"))
            .Columns.Add("Created_on", Type.GetType("System.String"))
            .Columns.Add("Modified_on", Type.GetType("System.String"))
            .Columns.Add("Modified_by", Type.GetType("System.Int32"))
            .Columns.Add("Fiscal_Year", Type.GetType("System.Int64"))
            .Columns.Add("OpType", Type.GetType("System.String"))

        End With

        FaricDr = FabricDt.NewRow()
        ' The issue id comes from the number box's tag. It is 0 for a new issue, because ClearText
        ' leaves the tag empty and Val turns that into 0.
        FaricDr("FabricIssue_id") = Val(txtGdnNo.Tag)
        FaricDr("Company_id") = Val(txtCompany.Tag)
        FaricDr("Issue_to") = Trim(txtIssueTo.Text)
        FaricDr("Remarks") = Trim(txtRemarks.Text)
        FaricDr("Gdn_no") = Trim(txtGdnNo.Text)
        ' Dates are sent as strings made by DtToYMD, not as Date values, matching the string-typed
        ' date columns above.
        FaricDr("Gdn_date") = DtToYMD(dtpGdNDate.Value)
        FaricDr("Created_by") = Val(gblUserId)
        FaricDr("Created_on") = DtToYMD(gDate)
        FaricDr("Modified_by") = Val(gblUserId)
        FaricDr("Modified_on") = DtToYMD(gDate)
        ' The fiscal year is read through gblParameterValue using the company id from gblCompDet,
        ' not from the company box.
        FaricDr("Fiscal_Year") = Val(gblParameterValue("FinYear", CStr(gblCompDet.CompanyId))).ToString
        FaricDr("OpType") = OpType
        FabricDt.Rows.Add(FaricDr)
        FabricDs.Tables.Add(FabricDt)

        FabricDt = New DataTable("tblFabricIssueDtl")
        With FabricDt
            .Columns.Add("FabricIssue_id", Type.GetType("System.Int64"))
            .Columns.Add("Challan_Ref", Type.GetType("System.String"))
            .Columns.Add("FabRecid", Type.GetType("System.Int64"))
            .Columns.Add("FabRecDtlId", Type.GetType("System.Int64"))
            .Columns.Add("Qty_Received", Type.GetType("System.Double"))
            .Columns.Add("Issue_Qty", Type.GetType("System.Double"))
            .Columns.Add("Issue_To_Ipo", Type.GetType("System.String"))
            .Columns.Add("Issue_To_Style", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("Fbarcode", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        With GridDetails
            ' Only rows whose selection cell reads 1 are sent. Unticked rows, including empty
            ' ones, are skipped.
            For intCounter = 1 To .MaxRows

                .Row = intCounter : .Col = ColSel
                If Val(.Text) = 1 Then
                    FaricDr = FabricDt.NewRow()
                    With GridDetails
                        FaricDr("FabricIssue_id") = Val(txtGdnNo.Tag)
                        .Row = intCounter
                        ' Column 2 is ColBarcode.
                        .Col = 2
                        FaricDr("Fbarcode") = Trim(.Text)

                        .Col = ColChallanRef
                        FaricDr("Challan_Ref") = Trim(.Text)

                        ' Column 3 is ColChallanRef. Its cell tag holds the receipt id that the
                        ' retrieve routines stored there.
                        .Col = 3
                        FaricDr("FabRecid") = Val(.CellTag)

                        ' Column 5 is ColIPONo. Its cell tag holds the receipt detail id.
                        .Col = 5
                        FaricDr("FabRecDtlId") = Val(.CellTag)


                        .Col = ColQtyRec
                        FaricDr("Qty_Received") = Val(.Text)

                        .Col = ColIssueQty
                        FaricDr("Issue_Qty") = Val(.Text)


                        .Col = ColIssueToIpo
                        FaricDr("Issue_To_Ipo") = Trim(.Text)

                        .Col = ColIssueToStyle
                        FaricDr("Issue_To_Style") = Trim(.Text)

                        .Col = ColRemarks
                        FaricDr("Remarks") = Trim(.Text)

                        FaricDr("OpType") = Trim(OpType)

                        FabricDt.Rows.Add(FaricDr)
                    End With
                End If
            Next
        End With

        FabricDs.Tables.Add(FabricDt)

        FabRecSave = New WovenServ.WovenService
        Try
            ' If the service call throws, the error is shown and the method returns, leaving the
            ' form and OpType as they were so the user can try again.
            retValSave = FabRecSave.FabricIssueSave(modCommon.GetXMLDoc(FabricDs))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text) : Exit Function
        End Try

        ' The success message is shown for New, Edit and Delete whatever the service returned.
        If OpType = "New" Or OpType = "Edit" Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ElseIf OpType = "Delete" Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
        End If

        ' For a new issue, a nonzero return value is taken as the new issue id and stored in the
        ' tag. This must happen before the print prompt below, because FabricIssuePrint reads that
        ' tag and Init clears it afterwards.
        If Not Val(retValSave) = 0 Then
            If OpType = "New" Then
                txtGdnNo.Tag = Val(retValSave)
            End If
        End If

        If Not OpType = "Delete" Then
            If MsgBox("Do U Want To Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                FabricIssuePrint()
            End If
        End If

        ' After any save or delete that reached the service, the form goes back to browse mode,
        ' and the grid and header are cleared.
        Init()
        FabRecSave.Dispose()
    End Function

    ''' <summary>
    ''' Looks up a fabric supplier and writes its name and id into the Issue To box. It does nothing
    ''' in browse mode, when OpType is empty.
    ''' </summary>
    Private Sub SupplierHelp()
        If OpType = "" Then Exit Sub

        Dim clsObj As New clsGblSearch
        Dim AccRet As clsGblSearch.GenMasterType
        Dim AccSqlCondition As String

        AccRet = New clsGblSearch.GenMasterType

        ' The condition starts unassigned; concatenating onto Nothing gives just the filter text
        ' restricting accounts to type F.
        AccSqlCondition = AccSqlCondition & " And AccType in ('F')"  'F=Fabric Supplier

        AccRet = clsObj.GeneralMaster(AccSqlCondition, "Suppliers", Trim(txtIssueTo.Text))
        txtIssueTo.Text = Trim(AccRet.AccName)
        txtIssueTo.Tag = Val(AccRet.AccId)

    End Sub

    ''' <summary>
    ''' Resets the header fields, OpType and the grid. Company and prepared-by boxes are left alone,
    ''' so the values set at load or by Add stay in place.
    ''' </summary>
    Private Sub ClearText()
        txtIssueTo.Text = ""
        txtIssueTo.Tag = ""
        txtRemarks.Text = ""
        OpType = ""
        txtGdnNo.Text = "" : txtGdnNo.Tag = ""
        dtpGdNDate.Text = CDate(gDate)
        dtpEntryDate.Text = CDate(gDate)
        ' The grid is emptied by setting MaxRows to 0 and then gets 15 blank rows, because
        ' ColQtyRec is used as the row count.
        GridDetails.MaxRows = 0 : GridDetails.MaxRows = ColQtyRec
        pnlImage.Visible = False
        GridDetails.Enabled = False

        rbWithImage.Visible = True
        rbWithImage.Checked = False
    End Sub

    ''' <summary>
    ''' F2 (key code 113) or Enter (13) opens the lookup for the active grid cell. After a challan
    ''' lookup in column 3, focus moves to the issue quantity of the same row. Escape (27) hides the
    ''' swatch panel.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        With GridDetails
            If e.keyCode = 113 Or e.keyCode = 13 Then
                .Row = .ActiveRow : .Col = .ActiveCol : GridHelp(.Row, .Col)
                Select Case .ActiveCol
                    Case 3
                        GridDetails.SetActiveCell(ColIssueQty, .ActiveRow) : GridDetails.Focus()
                End Select
            End If
        End With

        If e.keyCode = 27 Then pnlImage.Visible = False
    End Sub

    ''' <summary>
    ''' Prints the full issue note. It fetches the saved issue through FabricPrintRetrive, uses the
    ''' first table's first row for header parameters, and binds the second table as the report's
    ''' detail rows. The report file is the plain or the with-image version, depending on the radio
    ''' button.
    ''' </summary>
    Private Function FabricIssuePrint()
        Try
            Dim XMLDoc As New XmlDocument
            Dim obj As New WovenServ.WovenService
            Dim gsmCaption As String = ""
            Dim DsSearch As New DataSet
            Dim prmFabricIssue_Id As New WovenServ.SqlParameter
            Dim prmCompany_Id As New WovenServ.SqlParameter
            Dim prmFiscal_year As New WovenServ.SqlParameter
            Dim prmFromdate As New WovenServ.SqlParameter
            Dim prmTodate As New WovenServ.SqlParameter
            Dim Str1 As String = ""
            Dim RetXML As String = ""

            prmFabricIssue_Id.ParameterName = "@FabricIssue_id"
            prmFabricIssue_Id.DbType = WovenServ.DbType.String
            ' These parameter objects are filled but not passed on: FabricPrintRetrive receives
            ' only the id.
            prmFabricIssue_Id.Value = Val(txtGdnNo.Tag)

            Dim params() As WovenServ.SqlParameter = {prmFabricIssue_Id}
            DsSearch = obj.FabricPrintRetrive(Val(txtGdnNo.Tag))

            If DsSearch Is Nothing Then
                MsgBox("Records Not Found",, Nothing) : Exit Try
            End If

            If DsSearch.Tables.Count = 0 Then
                MsgBox("Records Not Found",, Nothing) : Exit Try
            End If

            If DsSearch.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found",, Nothing) : Exit Try
            End If

            Dim rptBth As New frmRDLCReportViewer
            Dim rptPath As String

            If rbWithImage.Checked = False Then
                rptPath = System.Windows.Forms.Application.StartupPath & "\RDLC\FabricIssuePrint" & ".rdlc"
            Else
                rptPath = System.Windows.Forms.Application.StartupPath & "\RDLC\FabricIssuePrintImage" & ".rdlc"
            End If
            rptBth.ReportViewer1.LocalReport.ReportPath = rptPath

            Dim parameter1 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim parameter12 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim parameter2 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim parameter3 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim parameter4 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim parameter5 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim parameter6 As New Microsoft.Reporting.WinForms.ReportParameter


            parameter1.Name = "CompanyName"
            parameter1.Values.Add(Trim(gblCompDet.Company))

            Dim CompanyAddress As String = ""
            ' Builds one address line from the company fields in table 0, row 0. Blank fields are
            ' skipped and the others are joined with " ,". For example, CmAdd1 "Unit 4", blank
            ' cmAdd2 and cmCity "Town" give "Unit 4 ,Town".
            If Not Trim(DsSearch.Tables(0).Rows(0).Item("CmAdd1")) = "" Then
                CompanyAddress = CompanyAddress & Trim(DsSearch.Tables(0).Rows(0).Item("CmAdd1"))
            End If
            If Not Trim(DsSearch.Tables(0).Rows(0).Item("cmAdd2")) = "" Then
                CompanyAddress = CompanyAddress & " ," & Trim(DsSearch.Tables(0).Rows(0).Item("cmAdd2"))
            End If
            If Not Trim(DsSearch.Tables(0).Rows(0).Item("cmArea")) = "" Then
                CompanyAddress = CompanyAddress & " ," & Trim(DsSearch.Tables(0).Rows(0).Item("cmArea"))
            End If
            If Not Trim(DsSearch.Tables(0).Rows(0).Item("cmCity")) = "" Then
                CompanyAddress = CompanyAddress & " ," & Trim(DsSearch.Tables(0).Rows(0).Item("cmCity"))
            End If
            If Not Trim(DsSearch.Tables(0).Rows(0).Item("cmState")) = "" Then
                CompanyAddress = CompanyAddress & " ," & Trim(DsSearch.Tables(0).Rows(0).Item("cmState"))
            End If
            If Not Trim(DsSearch.Tables(0).Rows(0).Item("cmCountry")) = "" Then
                CompanyAddress = CompanyAddress & " ," & Trim(DsSearch.Tables(0).Rows(0).Item("cmCountry"))
            End If
            If Not Trim(DsSearch.Tables(0).Rows(0).Item("cmMailId")) = "" Then
                CompanyAddress = CompanyAddress & " ," & Trim(DsSearch.Tables(0).Rows(0).Item("cmMailId"))
            End If
            If Not Trim(DsSearch.Tables(0).Rows(0).Item("cmTel")) = "" Then
                CompanyAddress = CompanyAddress & " ," & Trim(DsSearch.Tables(0).Rows(0).Item("cmTel"))
            End If

            ' The report parameter named cmAdd1 carries the whole joined address, not only the
            ' first address field.
            parameter12.Name = "cmAdd1"

            parameter12.Values.Add(CompanyAddress)

            parameter2.Name = "UserName"
            parameter2.Values.Add(Trim(DsSearch.Tables(0).Rows(0).Item("UserName")))

            parameter3.Name = "Issue_to"
            parameter3.Values.Add(Trim(DsSearch.Tables(0).Rows(0).Item("Issue_to")))

            parameter4.Name = "Gdn_no"
            parameter4.Values.Add(Trim(DsSearch.Tables(0).Rows(0).Item("Gdn_no")))

            parameter5.Name = "Gdn_date"
            parameter5.Values.Add(Trim(DsSearch.Tables(0).Rows(0).Item("Gdn_date")))

            parameter6.Name = "Remarks"
            parameter6.Values.Add(Trim(DsSearch.Tables(0).Rows(0).Item("Remarks")))

            Dim reportparameter As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            reportparameter.Add(parameter1)
            reportparameter.Add(parameter12)
            reportparameter.Add(parameter2)
            reportparameter.Add(parameter3)
            reportparameter.Add(parameter4)
            reportparameter.Add(parameter5)
            reportparameter.Add(parameter6)

            ' The second table of the result is bound as the detail rows, so the service has to
            ' return at least two tables. Otherwise this line throws and the catch below shows the
            ' error.
            rptBth.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("FabricIssueDS_FabricIssuePrint", DsSearch.Tables(1)))
            rptBth.ReportViewer1.LocalReport.SetParameters(reportparameter)
            rptBth.ShowInTaskbar = True
            rptBth.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rptBth.ReportViewer1.ZoomPercent = 100
            rptBth.ReportViewer1.RefreshReport()
            rptBth.Show()

        Catch ex As Exception
            MsgBox(ex.Message,, Nothing) : Exit Try
        End Try
    End Function

    ''' <summary>
    ''' Opens the saved-issue lookup, only in browse mode. On a pick it loads the header from the
    ''' lookup result and the rows from RetriveIssue_Edit, then locks the header and grid until Edit
    ''' is pressed.
    ''' </summary>
    Private Sub GDNHelp()
        If OpType <> "" Then Exit Sub

        Dim GdnHelp As New clsGblSearch
        Dim RetVal As clsGblSearch.FabricIssueType
        Dim strcondition As String

        ' The lookup is limited to the current company when the company box has a nonzero id.
        If Not Val((txtCompany.Tag)) = 0 Then
            strcondition = strcondition & " And company_id = " & Val((txtCompany.Tag))
        End If

        RetVal = GdnHelp.FabricIssueHelp(Trim(txtGdnNo.Tag), strcondition, True)

        If RetVal.Ret = True Then
            txtGdnNo.Text = Trim(RetVal.Gdn_no)
            txtGdnNo.Tag = Val(RetVal.FabricIssue_id)
            dtpGdNDate.Value = Trim(RetVal.Gdn_date)
            txtCompany.Text = Trim(RetVal.Company)
            txtIssueTo.Text = Trim(RetVal.issueTo)
            txtPrepared.Text = Trim(RetVal.UserName)
            txtRemarks.Text = Trim(RetVal.Remarks)
            ' The issue id has already been copied into the tag, so RetriveIssue_Edit reads it
            ' from there after RetVal is cleared.
            RetVal = Nothing

            RetriveIssue_Edit(Val(txtGdnNo.Tag))
            ToolbarWhenEditOrDelete(tbrGeneral)
            Ena_Head(False)
            GridDetails.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Checks company, prepared-by and Issue To in that order. It then checks every ticked row: the
    ''' issue quantity must be above 0 and not above the stock column. For example, stock 30.000
    ''' with issue 35 is rejected, and issue 0 is rejected. The first failure shows a message,
    ''' focuses the field or cell and returns False, and at least one row must be ticked.
    ''' </summary>
    Private Function HeaderValidate_ToSave() As Boolean
        Try
            Dim IntCounter As Integer
            Dim RowSel As Boolean
            HeaderValidate_ToSave = False
            If Val(txtCompany.Tag) = 0 Then
                MsgBox("Select the Company", MsgBoxStyle.Information, Me.Text) : txtCompany.Focus() : Exit Function
            ElseIf Val(txtPrepared.Tag) = 0 Then
                MsgBox("Select the Prepared By", MsgBoxStyle.Information, Me.Text) : txtPrepared.Focus() : Exit Function
            ElseIf Trim(txtIssueTo.Text) = "" Then
                MsgBox("Enter Issue to value", MsgBoxStyle.Information, Me.Text) : txtIssueTo.Focus() : Exit Function
            End If

            With GridDetails
                Dim newQty As Double = 0
                Dim existQty As Double = 0

                ' Unticked rows are not checked at all, so their quantities can hold anything.
                For IntCounter = 1 To .MaxRows
                    .Row = IntCounter : .Col = ColSel
                    If Val(.Text) = 1 Then
                        RowSel = True

                        .Col = ColIssueQty
                        newQty = Val(.Text)
                        .Col = ColStockQty
                        existQty = Val(.Text)

                        If newQty > existQty Then
                            MsgBox("Please Enter the value less then the Received Quantity", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(ColIssueQty, IntCounter) : GridDetails.Focus() : Exit Function
                        End If

                        If newQty <= 0 Then
                            MsgBox("Please Enter the Issue Quantity", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(ColIssueQty, IntCounter) : GridDetails.Focus() : Exit Function
                        End If
                    End If

                Next IntCounter

                If Not RowSel Then
                    MsgBox("Minimum One Row To Save ", MsgBoxStyle.Critical, Me.Text)
                    .SetActiveCell(1, 1) : GridDetails.Focus() : Exit Function
                End If
            End With

            ' True is reached only when no check above returned early. An exception also leaves
            ' the result False.
            HeaderValidate_ToSave = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text) : Exit Try
        End Try
    End Function

    ''' <summary>
    ''' Chooses the lookup by active column: 2 is the barcode lookup, 3 the challan lookup, and 23
    ''' (ColIssueToStyle) the IPO and style lookup.
    ''' </summary>
    Private Sub GridHelp(ByVal lngActRow As Long, ByVal lngActCol As Long)
        With GridDetails
            Select Case lngActCol
                Case 2 : Barcodehelp(.Text)
                Case 3 : ChallanHelp(.Text)
                Case 23
                    StyleHelp(Trim(.Text))

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Looks up an IPO and style, limited to the logged-in company when its id is positive, and
    ''' writes both into the active row's Issue To IPO and Style cells.
    ''' </summary>
    Private Sub StyleHelp(ByVal style As String)
        Dim clsObj As New clsGblSearch
        Dim IponoRet As clsGblSearch.IPOsOnly
        Dim condition As String
        Dim Ponorest As clsGblSearch.IPONO
        condition = ""
        Ponorest = New clsGblSearch.IPONO

        If Val(gblCompDet.CompanyId) > 0 Then
            condition = condition & " and c.CompanyId=" & Val(gblCompDet.CompanyId)
        End If

        IponoRet = clsObj.IPONOHelpOnlyForFabReceipt(Trim(style), condition, True, False, False, 0)
        ' DoEvents lets the form repaint after the lookup dialog closes and before the grid is
        ' written.
        Application.DoEvents()
        If IponoRet.Ret = True Then
            GridDetails.Row = GridDetails.ActiveRow
            GridDetails.Col = ColIssueToIpo : GridDetails.Text = Trim(IponoRet.IPONO)
            GridDetails.Col = ColIssueToStyle : GridDetails.Text = Trim(IponoRet.StyleNo)
        End If

    End Sub

    ''' <summary>
    ''' Looks up an open fabric receipt that still has quantity left to issue and appends its rows
    ''' at the active grid row. Receipts already in the grid are excluded by their ids in the
    ''' challan cells' tags.
    ''' </summary>
    Private Sub ChallanHelp(ByVal challan As String)
        Dim strCondition, Str1 As String
        If Not Val(txtCompany.Tag) = 0 Then
            strCondition = strCondition & " And company_id = " & Val(txtCompany.Tag)
        End If
        strCondition = strCondition & " and  Qty_Received > updateIssQty "
        strCondition = strCondition & " and Closed= 'N' "
        Dim RetVal1 As New clsGblSearch
        Dim RetVal As clsGblSearch.FabricReceiptType
        RetVal = New clsGblSearch.FabricReceiptType


        Dim i As Integer
        Str1 = ""
        With GridDetails
            For i = 1 To GridDetails.MaxRows
                .Row = i
                .Col = ColChallanRef
                If Not Trim(.Text) = "" Then
                    ' Each filled challan cell adds its receipt id and a comma. For example, ids
                    ' 12 and 15 give "12,15,"; trimming commas gives "12,15", which becomes
                    ' "rh.FabRecid not in ( 12,15)".
                    Str1 = Str1 & Val(.CellTag) & ","
                End If
            Next
            If Str1.Length > 0 Then
                Str1.Remove(Str1.Length - 1, 1)
                Dim Str2 As String
                Str2 = Str1.Trim(",".ToCharArray())
                strCondition = strCondition & " and rh.FabRecid not in ( " & Str2 & ")"
            End If
        End With


        RetVal = RetVal1.FabricReceiptHelp(Trim(challan), strCondition, True, "")
        If RetVal.Ret = True Then
            ' The chosen receipt is loaded starting at the active row, and focus then goes to that
            ' row's issue quantity.
            RetriveReceipt_Edit(Val(RetVal.FabRecid))
            If Not GridDetails.ActiveRow = 1 Then
                GridDetails.SetActiveCell(ColIssueQty, GridDetails.ActiveRow) : GridDetails.Focus()
            Else
                GridDetails.SetActiveCell(ColIssueQty, 1) : GridDetails.Focus()

            End If


        End If
    End Sub

    ''' <summary>
    ''' Like ChallanHelp, but the lookup is by barcode, and it does not exclude receipts already in
    ''' the grid. The chosen barcode's rows are loaded through RetriveReceipt_Edit_New.
    ''' </summary>
    Private Sub Barcodehelp(ByVal challan As String)
        Dim strCondition As String
        If Not Val(txtCompany.Tag) = 0 Then
            strCondition = strCondition & " And company_id = " & Val(txtCompany.Tag)
        End If
        strCondition = strCondition & " and  Qty_Received > updateIssQty "

        strCondition = strCondition & " and Closed= 'N' "
        Dim RetVal1 As New clsGblSearch
        Dim RetVal As clsGblSearch.FabricReceiptTypebarcode
        Dim str As String
        str = ""
        RetVal = RetVal1.fabricBarcodehelp(Trim(challan), strCondition, True, "")

        If RetVal.Ret = True Then
            RetriveReceipt_Edit_New(Val(RetVal.barcode))
            If Not GridDetails.ActiveRow = 1 Then
                GridDetails.SetActiveCell(ColIssueQty, GridDetails.ActiveRow) : GridDetails.Focus()
            Else
                GridDetails.SetActiveCell(ColIssueQty, 1) : GridDetails.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the detail rows of one receipt into the grid, starting at the active row. The grid's
    ''' row count is set to the row before the active one plus the number of result rows. Rows with
    ''' nothing left to issue are skipped without using a grid row.
    ''' </summary>
    Private Sub RetriveReceipt_Edit(ByVal grnid As Long)
        Try
            Dim totqty, AvailQty, Qty_Received, updateIssQty As Double
            Qty_Received = 0 : updateIssQty = 0 : AvailQty = 0 : totqty = 0
            Dim XMLDoc As New XmlDocument
            Dim WSobj As New WovenServ.WovenService
            Dim params(0) As WovenServ.SqlParameter
            params(0) = New WovenServ.SqlParameter
            Dim ActualQty As Double
            Dim k As Integer

            params(0).ParameterName = "@FabRecid"
            params(0).DbType = WovenServ.DbType.Int64
            params(0).Value = Val(grnid)
            Dim Str As String = WSobj.FillDatasetFromProcedure("uspFabricIssueReceiptRetrive", params).OuterXml
            DS = GetDataSet(Str, "")
            If DS Is Nothing Then Exit Sub
            ' Tables.Count is never below 0, so a result with no tables goes on to the next line.
            If DS.Tables.Count < 0 Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub

            With GridDetails
                ' k is the last grid row kept above the load. For example, with the active row at
                ' 3 and 4 result rows, MaxRows becomes 6 and rows 3 to 6 are written. If one
                ' result row is fully issued, row 6 stays empty.
                k = .ActiveRow - 1
                .MaxRows = k + DS.Tables(0).Rows.Count
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    ' A receipt row is loaded only while its issued quantity is below its received
                    ' quantity. Loaded rows are ticked at once.
                    If Val(DS.Tables(0).Rows(i).Item("updateIssQty")) < Val(DS.Tables(0).Rows(i).Item("Qty_Received")) Then
                        .Row = k + 1 : .Col = ColSel : .Text = 1
                        .Row = k + 1 : .Col = ColBarcode : .Text = Trim(DS.Tables(0).Rows(i).Item("Fbarcode"))
                        .Row = k + 1 : .Col = ColIPONo : .Text = Trim(DS.Tables(0).Rows(i).Item("Ipo_No")) + " / " + Trim(DS.Tables(0).Rows(i).Item("Style"))
                        ' The cell tags set in this block carry ids that Save and the swatch
                        ' lookup read back: the receipt detail id on ColIPONo, the receipt id on
                        ' ColChallanRef, Sno on ColFabCompos and the UOM id on ColUOM.
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("FabRecDtlid"))
                        .Row = k + 1 : .Col = ColIRecDate : .Text = Trim(DS.Tables(0).Rows(i).Item("Receiveddate"))
                        .Row = k + 1 : .Col = ColOrderRef : .Text = Trim(DS.Tables(0).Rows(i).Item("Orderref"))
                        .Row = k + 1 : .Col = ColModelRef : .Text = Trim(DS.Tables(0).Rows(i).Item("ModelRef"))
                        .Row = k + 1 : .Row = k + 1 : .Col = ColChallanRef : .Text = Trim(DS.Tables(0).Rows(i).Item("ChallanRef"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("FabRecid"))
                        .Row = k + 1 : .Col = ColSampleType : .Text = Trim(DS.Tables(0).Rows(i).Item("SampleType"))
                        .Row = k + 1 : .Col = ColFabType : .Text = Trim(DS.Tables(0).Rows(i).Item("FabricTypeNew"))
                        .Row = k + 1 : .Col = ColFabQuality : .Text = Trim(DS.Tables(0).Rows(i).Item("FabricType"))
                        .Row = k + 1 : .Col = ColFabCompos : .Text = Trim(DS.Tables(0).Rows(i).Item("FabComp"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("Sno"))
                        .Row = k + 1 : .Col = ColGsm : .Text = Val(DS.Tables(0).Rows(i).Item("GSM"))
                        .Row = k + 1 : .Col = ColWidth : .Text = Val(DS.Tables(0).Rows(i).Item("Width"))
                        .Row = k + 1 : .Col = ColColor : .Text = Trim(DS.Tables(0).Rows(i).Item("Color"))
                        .Row = k + 1 : .Col = ColQtyRec : .Text = Format(Val(DS.Tables(0).Rows(i).Item("Qty_Received")), "#0.000")
                        totqty = totqty + Val(DS.Tables(0).Rows(i).Item("Qty_Received"))
                        .Row = k + 1 : .Col = ColAlredyIssueQty : .Text = Format(Val(DS.Tables(0).Rows(i).Item("updateIssQty")), "#0.000")
                        ' Stock is received minus already issued. For example, 50.000 received and
                        ' 20.000 issued show 30.000, the upper limit the validation allows.
                        .Row = k + 1 : .Col = ColStockQty : .Text = Format(Val(DS.Tables(0).Rows(i).Item("Qty_Received")) - Val(DS.Tables(0).Rows(i).Item("updateIssQty")), "#0.000")
                        .Row = k + 1 : .Col = ColUOM : .Text = Trim(DS.Tables(0).Rows(i).Item("UOMDesc"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("uomid"))
                        .Row = k + 1 : .Col = ColStoreNo : .Text = Trim(DS.Tables(0).Rows(i).Item("Store_No"))
                        .Row = k + 1 : .Col = ColSwatchImage
                        k = k + 1
                    End If
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Same as RetriveReceipt_Edit, but the rows come from uspFabricIssueReceiptRetriveNew keyed by
    ''' a barcode, and the barcode cell is filled from the barcode column instead of Fbarcode.
    ''' </summary>
    Private Sub RetriveReceipt_Edit_New(ByVal grnid As Long)
        Try
            Dim totqty, AvailQty, Qty_Received, updateIssQty As Double
            Qty_Received = 0 : updateIssQty = 0 : AvailQty = 0 : totqty = 0
            Dim XMLDoc As New XmlDocument
            Dim WSobj As New WovenServ.WovenService
            Dim params(0) As WovenServ.SqlParameter
            params(0) = New WovenServ.SqlParameter
            Dim ActualQty As Double
            Dim k As Integer

            params(0).ParameterName = "@barcode"
            params(0).DbType = WovenServ.DbType.Int64
            ' The barcode arrives as a Long, so any text barcode is turned into a number by Val in
            ' Barcodehelp before reaching this point.
            params(0).Value = Trim(grnid)
            Dim Str As String = WSobj.FillDatasetFromProcedure("uspFabricIssueReceiptRetriveNew", params).OuterXml
            DS = GetDataSet(Str, "")
            If DS Is Nothing Then Exit Sub
            If DS.Tables.Count < 0 Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub

            With GridDetails
                k = .ActiveRow - 1
                .MaxRows = k + DS.Tables(0).Rows.Count
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    If Val(DS.Tables(0).Rows(i).Item("updateIssQty")) < Val(DS.Tables(0).Rows(i).Item("Qty_Received")) Then
                        .Row = k + 1 : .Col = ColSel : .Text = 1
                        .Row = k + 1 : .Col = ColBarcode : .Text = Trim(DS.Tables(0).Rows(i).Item("barcode"))
                        .Row = k + 1 : .Col = ColIPONo : .Text = Trim(DS.Tables(0).Rows(i).Item("Ipo_No")) + " / " + Trim(DS.Tables(0).Rows(i).Item("Style"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("FabRecDtlid"))
                        .Row = k + 1 : .Col = ColIRecDate : .Text = Trim(DS.Tables(0).Rows(i).Item("Receiveddate"))
                        .Row = k + 1 : .Col = ColOrderRef : .Text = Trim(DS.Tables(0).Rows(i).Item("Orderref"))
                        .Row = k + 1 : .Col = ColModelRef : .Text = Trim(DS.Tables(0).Rows(i).Item("ModelRef"))
                        .Row = k + 1 : .Row = k + 1 : .Col = ColChallanRef : .Text = Trim(DS.Tables(0).Rows(i).Item("ChallanRef"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("FabRecid"))
                        .Row = k + 1 : .Col = ColSampleType : .Text = Trim(DS.Tables(0).Rows(i).Item("SampleType"))
                        .Row = k + 1 : .Col = ColFabType : .Text = Trim(DS.Tables(0).Rows(i).Item("FabricTypeNew"))
                        .Row = k + 1 : .Col = ColFabQuality : .Text = Trim(DS.Tables(0).Rows(i).Item("FabricType"))
                        .Row = k + 1 : .Col = ColFabCompos : .Text = Trim(DS.Tables(0).Rows(i).Item("FabComp"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("Sno"))
                        .Row = k + 1 : .Col = ColGsm : .Text = Val(DS.Tables(0).Rows(i).Item("GSM"))
                        .Row = k + 1 : .Col = ColWidth : .Text = Val(DS.Tables(0).Rows(i).Item("Width"))
                        .Row = k + 1 : .Col = ColColor : .Text = Trim(DS.Tables(0).Rows(i).Item("Color"))
                        .Row = k + 1 : .Col = ColQtyRec : .Text = Format(Val(DS.Tables(0).Rows(i).Item("Qty_Received")), "#0.000")
                        totqty = totqty + Val(DS.Tables(0).Rows(i).Item("Qty_Received"))
                        .Row = k + 1 : .Col = ColAlredyIssueQty : .Text = Format(Val(DS.Tables(0).Rows(i).Item("updateIssQty")), "#0.000")
                        .Row = k + 1 : .Col = ColStockQty : .Text = Format(Val(DS.Tables(0).Rows(i).Item("Qty_Received")) - Val(DS.Tables(0).Rows(i).Item("updateIssQty")), "#0.000")
                        .Row = k + 1 : .Col = ColUOM : .Text = Trim(DS.Tables(0).Rows(i).Item("UOMDesc"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("uomid"))
                        .Row = k + 1 : .Col = ColStoreNo : .Text = Trim(DS.Tables(0).Rows(i).Item("Store_No"))
                        .Row = k + 1 : .Col = ColSwatchImage
                        k = k + 1
                    End If
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads a saved issue into the grid, replacing every row. Each row is ticked and shows its
    ''' saved issue quantity. Quantities are adjusted so this issue's own amount is not counted
    ''' against itself.
    ''' </summary>
    Private Sub RetriveIssue_Edit(ByVal Gdnid As Long)
        Try
            Dim totqty, AvailQty, Qty_Received, updateIssQty As Double
            Qty_Received = 0 : updateIssQty = 0 : AvailQty = 0 : totqty = 0
            Dim XMLDoc As New XmlDocument
            Dim WSobj As New WovenServ.WovenService
            Dim params(0) As WovenServ.SqlParameter
            params(0) = New WovenServ.SqlParameter
            Dim ActualQty As Double

            params(0).ParameterName = "@FabricIssue_id"
            params(0).DbType = WovenServ.DbType.Int64
            params(0).Value = Val(Gdnid)
            Dim Str As String = WSobj.FillDatasetFromProcedure("FabricIssueRetEdit", params).OuterXml
            DS = GetDataSet(Str, "")
            If DS Is Nothing Then Exit Sub
            If DS.Tables.Count < 0 Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub

            With GridDetails
                ' The grid is resized to exactly the saved rows, so none of the earlier rows
                ' remain.
                .MaxRows = DS.Tables(0).Rows.Count
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    .Row = i + 1 : .Col = ColSel : .Text = 1
                    .Row = i + 1 : .Col = ColBarcode : .Text = Trim(DS.Tables(0).Rows(i).Item("Fbarcode"))
                    .Row = i + 1 : .Col = ColIPONo : .Text = Trim(DS.Tables(0).Rows(i).Item("Ipo_No")) + " / " + Trim(DS.Tables(0).Rows(i).Item("Style"))
                    .CellTag = Val(DS.Tables(0).Rows(i).Item("FabRecDtlid"))
                    .Row = i + 1 : .Col = ColIRecDate : .Text = Trim(DS.Tables(0).Rows(i).Item("Receiveddate"))
                    .Row = i + 1 : .Col = ColOrderRef : .Text = Trim(DS.Tables(0).Rows(i).Item("Orderref"))
                    .Row = i + 1 : .Col = ColModelRef : .Text = Trim(DS.Tables(0).Rows(i).Item("ModelRef"))
                    .Row = i + 1 : .Col = ColChallanRef : .Text = Trim(DS.Tables(0).Rows(i).Item("Challan_Ref"))
                    .CellTag = Val(DS.Tables(0).Rows(i).Item("FabRecid"))
                    .Row = i + 1 : .Col = ColSampleType : .Text = Trim(DS.Tables(0).Rows(i).Item("SampleType"))
                    .Row = i + 1 : .Col = ColFabQuality : .Text = Trim(DS.Tables(0).Rows(i).Item("FabricType"))
                    .Row = i + 1 : .Col = ColFabType : .Text = Trim(DS.Tables(0).Rows(i).Item("FabricTypeNew"))
                    .Row = i + 1 : .Col = ColFabCompos : .Text = Trim(DS.Tables(0).Rows(i).Item("FabComp"))
                    .CellTag = Val(DS.Tables(0).Rows(i).Item("Sno"))
                    .Row = i + 1 : .Col = ColGsm : .Text = Val(DS.Tables(0).Rows(i).Item("GSM"))
                    .Row = i + 1 : .Col = ColWidth : .Text = Val(DS.Tables(0).Rows(i).Item("Width"))
                    .Row = i + 1 : .Col = ColColor : .Text = Trim(DS.Tables(0).Rows(i).Item("Color"))
                    .Row = i + 1 : .Col = ColQtyRec : .Text = Format(Val(DS.Tables(0).Rows(i).Item("Qty_Received")), "#0.000")
                    totqty = totqty + Val(DS.Tables(0).Rows(i).Item("Qty_Received"))
                    .Row = i + 1 : .Col = ColIssueQty : .Text = Format(Val(DS.Tables(0).Rows(i).Item("Issue_Qty")), "#0.000")
                    ' Already issued excludes this note's own quantity, and stock adds it back.
                    ' For example, 50 received, 20 issued in total and 5 on this note show 15
                    ' already issued and 35 in stock. Editing can then keep the 5 or raise it up
                    ' to 35.
                    .Row = i + 1 : .Col = ColAlredyIssueQty : .Text = Format(Val(DS.Tables(0).Rows(i).Item("updateIssQty")) - Val(DS.Tables(0).Rows(i).Item("Issue_Qty")), "#0.000")
                    .Row = i + 1 : .Col = ColStockQty : .Text = Format(Val(DS.Tables(0).Rows(i).Item("Qty_Received")) - Val(DS.Tables(0).Rows(i).Item("updateIssQty")) + Val(DS.Tables(0).Rows(i).Item("Issue_Qty")), "#0.000")
                    .Row = i + 1 : .Col = ColUOM : .Text = Trim(DS.Tables(0).Rows(i).Item("UOMDesc"))
                    .CellTag = Val(DS.Tables(0).Rows(i).Item("uomid"))
                    .Row = i + 1 : .Col = ColStoreNo : .Text = Trim(DS.Tables(0).Rows(i).Item("Store_No"))
                    .Row = i + 1 : .Col = ColIssueToIpo : .Text = Trim(DS.Tables(0).Rows(i).Item("Issue_To_Ipo"))
                    .Row = i + 1 : .Col = ColIssueToStyle : .Text = Trim(DS.Tables(0).Rows(i).Item("Issue_To_Style"))
                    .Row = i + 1 : .Col = ColRemarks : .Text = Trim(DS.Tables(0).Rows(i).Item("Remarks"))
                Next
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BuyerHelp(ByVal name As String)
    End Sub

    ''' <summary>
    ''' Hides toolbar button index 8 and fills the company and prepared-by boxes from the session
    ''' globals. These boxes are filled here because ClearText, called through Init, leaves them
    ''' alone.
    ''' </summary>
    Private Sub SamFabricIssue_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        tbrGeneral.Buttons(8).Visible = False
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        txtPrepared.Text = gblUserName
        txtPrepared.Tag = gblUserId
        Init()
    End Sub

    ''' <summary>
    ''' Adds a row below the active one, or deletes the active row, and keeps MaxRows in step with
    ''' the change. The active cell moves to column 1 of the new or next row.
    ''' </summary>
    Private Sub Add_Delete_Row(ByVal grdName As AxFPSpreadADO.AxfpSpread, ByVal AddRow As Boolean)
        With grdName
            If AddRow = True Then
                .MaxRows = .MaxRows + 1
                ' MaxRows is raised before InsertRows so the grid has room for the inserted row.
                .InsertRows(.ActiveRow + 1, 1)
                .SetActiveCell(1, .ActiveRow + 1)
                .Focus()
            Else
                .DeleteRows(.ActiveRow, 1)
                .MaxRows = .MaxRows - 1
                .SetActiveCell(1, .ActiveRow)
                .Focus()
            End If
        End With
    End Sub

    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
        ' The add button only adds a blank row at the end; it does not insert at the active row.
        GridDetails.MaxRows = GridDetails.MaxRows + 1
    End Sub

    Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDestSub.Click
        Add_Delete_Row(GridDetails, False)
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        GDNHelp()
    End Sub

    ''' <summary>
    ''' Opens the Issue To lookup and copies only the chosen name into the box. The box's tag is not
    ''' set here, and focus moves to remarks.
    ''' </summary>
    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click
        Dim IssueToHelp As New clsGblSearch
        Dim RetValIssueTo As clsGblSearch.FabricIssueType

        RetValIssueTo = New clsGblSearch.FabricIssueType

        RetValIssueTo = IssueToHelp.FabIssueToHelp(Trim(txtIssueTo.Text), "")

        If RetValIssueTo.Ret = True Then
            txtIssueTo.Text = RetValIssueTo.issueTo
            txtRemarks.Focus()

        End If
    End Sub

    Private Sub txtGdnNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGdnNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            GDNHelp()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the issue number also clears its tag, so a following lookup or print is not tied to
    ''' the previously loaded issue.
    ''' </summary>
    Private Sub txtGdnNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGdnNo.KeyUp
        If Len(Trim(txtGdnNo.Text)) = 0 Then
            txtGdnNo.Tag = ""
        End If
    End Sub

    Private Sub SamFabricIssue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        With GridDetails
            ' KeyPreview is on, so Enter pressed anywhere on the form moves the grid focus along
            ' challan, then issue quantity, then style, then remarks.
            Select Case .ActiveCol
                ' Column 3 is ColChallanRef.
                Case 3
                    GridDetails.SetActiveCell(ColIssueQty, .ActiveRow) : GridDetails.Focus()
                Case ColIssueQty
                    GridDetails.SetActiveCell(ColIssueToStyle, .ActiveRow) : GridDetails.Focus()
                Case ColIssueToStyle
                    GridDetails.SetActiveCell(ColRemarks, .ActiveRow) : GridDetails.Focus()

            End Select

        End With
    End Sub

    ''' <summary>
    ''' Tab or Enter on the issue date jumps to the challan cell of the first grid row to start
    ''' entering rows.
    ''' </summary>
    Private Sub dtpGdNDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpGdNDate.KeyDown
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then
            GridDetails.SetActiveCell(3, 1) : GridDetails.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The swatch button works only in New or Edit mode. It fetches the swatch image for the active
    ''' row, using the receipt detail id from column 5's tag and the Sno from the composition cell's
    ''' tag. It then shows a scaled copy in the image panel.
    ''' </summary>
    Private Sub GridDetails_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles GridDetails.ButtonClicked
        If OpType = "New" Or OpType = "Edit" Then
            With GridDetails
                Select Case .ActiveCol
                    Case ColSwatchImage

                        .Row = .ActiveRow : .Col = 5 : Dim ibarcode As Long = Val(.CellTag)
                        .Col = ColFabCompos : Dim part_id As Integer = Val(.CellTag)
                        Dim DS As New DataSet
                        Dim objService As New WovenServ.WovenService
                        DS = objService.SwatchImageRetrive(ibarcode, part_id)
                        Try

                            If DS.Tables.Count > 0 Then

                                ' Images of 10 bytes or fewer, and null values, are treated as no
                                ' swatch.
                                If DS.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(DS.Tables(0).Rows(0).Item("SwatImage")) AndAlso Val(DS.Tables(0).Rows(0).Item("SwatImage").length) > 10 Then

                                    Dim Arr() As Byte = DS.Tables(0).Rows(0).Item("SwatImage")
                                    Dim ms As New IO.MemoryStream(Arr)
                                    TempImg = Image.FromStream(ms)
                                    ' The decoded image is also written to TempPhoto.jpeg in the
                                    ' temp folder, overwriting any earlier one.
                                    TempImg.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                                    Compress(TempImg)
                                    With pbImage
                                        .SizeMode = PictureBoxSizeMode.CenterImage
                                        .BorderStyle = BorderStyle.Fixed3D
                                    End With
                                Else
                                    MsgBox("No Swatch Available ", MsgBoxStyle.Information, Me.Text) : Exit Sub
                                End If
                            Else
                                MsgBox("No Swatch Available", MsgBoxStyle.Information, Me.Text) : Exit Sub
                            End If
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                        End Try

                End Select
            End With
        End If

    End Sub

    ''' <summary>
    ''' Scales the image to fit pbImage while keeping its proportions. The longer side is fitted to
    ''' the box. For example, 800x400 in a 200-wide box gives prop 2 and 200x100, and 300x600 in a
    ''' 150-high box gives prop 0.5 and 75x150. The scaled copy is also saved to jnew.jpg in the
    ''' temp folder.
    ''' </summary>
    Private Sub Compress(ByVal img As Image)
        Dim i_Width, i_Height As Integer
        If img.Width > img.Height Then
            i_Width = pbImage.Width
            Dim Prop As Double = img.Width / img.Height   ' Here, you devide width by height
            i_Height = System.Math.Round(i_Width / Prop)
        Else
            i_Height = pbImage.Height
            Dim Prop As Double = img.Width / img.Height   ' Here, you devide width by height
            i_Width = System.Math.Round(i_Height * Prop)
        End If

        ' The panel is shown before the image is assigned; Escape in the grid or a click on
        ' PictureBox2 hides it again.
        pnlImage.Visible = True
        pbImage.Image = img.GetThumbnailImage(i_Width, i_Height, Nothing, IntPtr.Zero)
        pbImage.Image.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "jnew.jpg"))
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        pnlImage.Visible = False
    End Sub
End Class
