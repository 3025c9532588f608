' Saves a fabric receipt (header plus the ticked grid rows) through the WovenService web service,
' and handles closing, duplicate-challan checks and QR labels for the same receipt. Save builds a
' DataSet with a one-row header table and a detail table, sends it as XML, then uploads each
' ticked row's swatch picture against the id the service returns. The grid row number is written
' to each detail row as Sno and is passed again with its picture, which is how the two are
' matched. Form-level FabricDs, FabricDt, FabricDr, OpType and GridDetails are shared with the
' rest of the class. SaveClose and ISChallanRefExists talk to the receipt header table directly,
' and GetQRCode writes a QR image of barcode lookup results to a temp file.
Imports Target.WovenServ
Partial Public Class SamFabricReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False at the first header control whose Tag is zero, after showing a message and
    ''' focusing that control; a Tag is non-zero only once an item has been picked.
    ''' </summary>
    Private Function HeaderValidate_ToSave() As Boolean
        Try
            ' Set first so that both an early Exit Function and the Catch path return False.
            HeaderValidate_ToSave = False

            If Val(txtCompany.Tag) = 0 Then
                MsgBox("Select the Company", MsgBoxStyle.Information, Text)
                txtCompany.Focus()
                Exit Function
            End If

            If Val(txtPrepared.Tag) = 0 Then
                MsgBox("Select the Prepared By", MsgBoxStyle.Information, Text)
                txtPrepared.Focus()
                Exit Function
            End If

            HeaderValidate_ToSave = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Function

    ''' <summary>
    ''' Updates only the closed state of the receipt in GFabRecId. Ticking stamps the global gDate
    ''' and gblUserId, and unticking resets ClosedOn to '19000101', Closed to 'N' and ClosedBy to 0.
    ''' </summary>
    Private Function SaveClose()

        Dim nId As New WovenService
        Dim str As String

        If cbClosed.Checked = True Then

            str = " Update tblFabricRechdr set  ClosedOn= '" & DtToYMD(gDate) & "' , Closed='Y' , ClosedBy=" & gblUserId & " where FabRecid= " & Val(GFabRecId)
        Else
            str = " Update tblFabricRechdr set  ClosedOn= '19000101' , Closed='N' , ClosedBy= 0 where FabRecid= " & Val(GFabRecId)
        End If

        nId.ExecuteQuery(str)

    End Function

    Private Function Save()

        Dim nId As New WovenService
        Dim str As String
        Dim irecid As Integer
        Dim i As Short
        Dim imagepath As String
        Dim img As Image
        Dim bimg() As Byte
        Dim ms As IO.MemoryStream
        Dim emptyImage As Byte


        ' A delete skips both checks, so a receipt can be removed even when its header fields
        ' would no longer validate.
        If OpType <> "Delete" Then
            If ValidateToSave() = False Then Exit Function
            If HeaderValidate_ToSave() = False Then Exit Function
        End If

        Me.Cursor = Cursors.WaitCursor
        FabricDs = New DataSet("FabricRec")

        FabricDt = New DataTable("tblFabricRecHdr")

        With FabricDt

            .Columns.Add("FabRecid", Type.GetType("System.Int64"))
            .Columns.Add("ChallanRef", Type.GetType("System.String"))
            .Columns.Add("SupplierId", Type.GetType("System.Int64"))
            .Columns.Add("Company_id", Type.GetType("System.Int64"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("Grn_no", Type.GetType("System.Int64"))
            .Columns.Add("Grn_date", Type.GetType("System.String"))
            .Columns.Add("Receiveddate", Type.GetType("System.String"))
            .Columns.Add("GatePass", Type.GetType("System.String"))
            .Columns.Add("Created_by", Type.GetType("System.Int64"))
            .Columns.Add("Created_on", Type.GetType("System.String"))
            .Columns.Add("Modified_on", Type.GetType("System.String"))
            .Columns.Add("Modified_by", Type.GetType("System.Int32"))
            .Columns.Add("Fiscal_Year", Type.GetType("System.Int64"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With


        FabricDr = FabricDt.NewRow

        FabricDr("FabRecid") = Val(txtGrnNo.Tag)
        FabricDr("ChallanRef") = Trim(txtChellanRef.Text)
        FabricDr("SupplierId") = Val(txtSupplier.Tag)
        FabricDr("Company_id") = Val(txtCompany.Tag)
        FabricDr("Remarks") = Trim(txtRemarks.Text)
        FabricDr("Grn_no") = Val(txtGrnNo.Text)
        FabricDr("Grn_date") = DtToYMD(dtpGRNDate.Value)
        FabricDr("Receiveddate") = DtToYMD(dtpRecvDate.Value)
        FabricDr("GatePass") = Trim(txtGatePassNo.Text)

        ' Creator and modifier fields both get the current user and gDate on every save. The
        ' service decides which of them it keeps on an edit.
        FabricDr("Created_by") = Val(gblUserId)
        FabricDr("Created_on") = DtToYMD(gDate)
        FabricDr("Modified_by") = Val(gblUserId)
        FabricDr("Modified_on") = DtToYMD(gDate)

        ' Val(...).ToString puts text into an Int64 column, and the DataRow converts it back to a
        ' number when it is assigned.
        FabricDr("Fiscal_Year") = Val(gblParameterValue("FinYear", gblCompDet.CompanyId)).ToString
        FabricDr("OpType") = OpType

        FabricDt.Rows.Add(FabricDr)

        FabricDs.Tables.Add(FabricDt)


        FabricDt = New DataTable("tblFabricRecDtl")
        With FabricDt
            .Columns.Add("FabRecid", Type.GetType("System.Int64"))
            .Columns.Add("BuyerId", Type.GetType("System.Int64"))
            .Columns.Add("BuyerGrp", Type.GetType("System.Int64"))
            .Columns.Add("Style", Type.GetType("System.String"))
            .Columns.Add("Ipo_No", Type.GetType("System.String"))
            .Columns.Add("OrderId", Type.GetType("System.Int64"))
            .Columns.Add("Orderref", Type.GetType("System.String"))
            .Columns.Add("ModelRef", Type.GetType("System.String"))
            .Columns.Add("DivisionId", Type.GetType("System.Int64"))
            .Columns.Add("SeasonId", Type.GetType("System.Int64"))
            .Columns.Add("HOD", Type.GetType("System.String"))
            .Columns.Add("Sample_Type", Type.GetType("System.String"))
            .Columns.Add("Fabric_Type", Type.GetType("System.Int64"))
            .Columns.Add("FabComp", Type.GetType("System.Int64"))
            .Columns.Add("GSM", Type.GetType("System.Int64"))
            .Columns.Add("Width", Type.GetType("System.Int64"))
            .Columns.Add("Color", Type.GetType("System.String"))
            .Columns.Add("NoofRoll", Type.GetType("System.Double"))
            .Columns.Add("Qty_Received", Type.GetType("System.Double"))
            .Columns.Add("Rate", Type.GetType("System.Double"))
            .Columns.Add("Uomid", Type.GetType("System.Int64"))
            .Columns.Add("Store_No", Type.GetType("System.String"))
            .Columns.Add("SwatImage", Type.GetType("System.Object"))
            .Columns.Add("Remarks", Type.GetType("System.String"))

            .Columns.Add("OpType", Type.GetType("System.String"))
            .Columns.Add("Sno", Type.GetType("System.Int64"))
            .Columns.Add("FabricTypeNew", Type.GetType("System.String"))
            .Columns.Add("Fbarcode", Type.GetType("System.String"))
        End With

        For i = 1 To GridDetails.MaxRows
            GridDetails.Row = i
            GridDetails.Col = 1

            If Val(GridDetails.Text) = 1 Then

                FabricDr = FabricDt.NewRow

                With GridDetails

                    FabricDr("FabRecid") = Val(txtGrnNo.Tag)
                    ' Row is set again inside the With block, because the lines below change only
                    ' Col and read from this row.
                    .Row = i

                    .Col = 2
                    FabricDr("BuyerId") = Val(.CellTag)

                    .Col = 3
                    FabricDr("BuyerGrp") = Val(.CellTag)
                    irecid = Val(.CellTag)

                    .Col = 6
                    FabricDr("Style") = Trim(.Text)

                    .Col = 7
                    FabricDr("Ipo_No") = Trim(.Text)


                    .Col = 8
                    FabricDr("Orderref") = Trim(.Text)
                    FabricDr("Orderid") = Val(.CellTag)

                    .Col = 9
                    FabricDr("ModelRef") = Trim(.Text)

                    ' Columns are not read in order: division (4) and sample type (5) are taken
                    ' after column 9, and later fields use the named column constants.
                    .Col = 4
                    FabricDr("DivisionId") = Val(.CellTag)

                    .Col = ColSeason
                    FabricDr("SeasonId") = Val(.CellTag)

                    .Col = ColHOD
                    FabricDr("HOD") = Trim(.Text)

                    .Col = 5
                    FabricDr("Sample_Type") = Trim(.Text)


                    .Col = ColFabType
                    FabricDr("FabricTypeNew") = Trim(.Text)

                    .Col = ColFabQuality
                    FabricDr("Fabric_Type") = Val(.CellTag)


                    .Col = ColFabComposition
                    FabricDr("FabComp") = Val(.CellTag)

                    .Col = ColGSM
                    FabricDr("GSM") = Val(.Text)

                    .Col = 16
                    FabricDr("Width") = Val(.Text)

                    .Col = Colcolor
                    FabricDr("Color") = Trim(.Text)

                    .Col = ColNoRoll
                    FabricDr("NoofRoll") = Val(.Text)

                    .Col = ColRecQty
                    FabricDr("Qty_Received") = Val(.Text)

                    .Col = ColRate
                    FabricDr("Rate") = Val(.Text)

                    .Col = ColUOM
                    FabricDr("Uomid") = Val(.CellTag)

                    .Col = ColRackNo
                    FabricDr("Store_No") = Trim(.Text)

                    'row may change while a new atachment become current one
                    'So the sno is stored inthe structuer itself
                    FabricDr("Sno") = i

                    ' The swatch picture is not carried in the XML; its bytes go separately
                    ' through FabricImageSave once the header has an id.
                    FabricDr("SwatImage") = emptyImage
                    .Col = ColRemarks
                    FabricDr("Remarks") = Trim(.Text)

                    .Col = ColBarcode
                    FabricDr("Fbarcode") = Trim(.Text)
                    FabricDr("OpType") = Trim(OpType)

                    FabricDt.Rows.Add(FabricDr)
                End With
            End If

        Next


        FabricDs.Tables.Add(FabricDt)


        Dim FabricReceipt As New WovenService

        Try
            str = FabricReceipt.FabricReceiptSave(GetXMLDoc(FabricDs))

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            Exit Function
        End Try

        FabricReceipt.Dispose()

        Me.Cursor = Cursors.Default

        ' Val reads the leading number, so a reply of "1045" counts as success with id 1045, while
        ' text that starts with letters gives 0 and goes to the error branch.
        If Val(str) <> 0 Then
            If OpType = "New" Then
                txtGrnNo.Tag = Val(str)
            End If


            ' Second pass over the same ticked rows. The loop counter i equals the Sno written for
            ' that row, so each picture reaches the right detail line.
            For i = 1 To GridDetails.MaxRows
                GridDetails.Row = i
                GridDetails.Col = 1
                If Val(GridDetails.Text) = 1 Then
                    FabricDr = FabricDt.NewRow

                    With GridDetails
                        .Row = i

                        .Col = ColImage
                        ' The image column's CellTag holds a file path. A row whose file no longer
                        ' exists is skipped without a message.
                        imagepath = Trim(.CellTag)

                        If IO.File.Exists(imagepath) = True Then

                            ' Image.FromFile keeps the file open until Dispose, so the image is
                            ' saved into memory in its own RawFormat and then disposed at once.
                            img = Image.FromFile(imagepath)

                            ms = New IO.MemoryStream
                            img.Save(ms, img.RawFormat)
                            img.Dispose()

                            ' ToArray copies exactly ms.Length bytes. The ReDim is replaced by the
                            ' next assignment.
                            ReDim bimg(ms.GetBuffer.Length - 1)
                            bimg = ms.ToArray
                            ms.Close()

                            ' Sends the picture bytes, the grid row number and the receipt id
                            ' returned by FabricReceiptSave.
                            FabricReceipt.FabricImageSave(bimg, i, CLng(str))

                        End If
                    End With
                End If
            Next

            Me.Cursor = Cursors.Default


            If OpType = "New" Or OpType = "Edit" Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Text)
            ElseIf OpType = "Delete" Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Text)
            End If

            ' Printing is offered only for New and Edit, since a deleted receipt has nothing to
            ' print.
            If OpType <> "Delete" Then
                If MsgBox("Do you Want To Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    FabricReceiptPrint()
                End If
            End If

            ' The form is reset only on success; after an error reply it keeps its entries so the
            ' user can correct them and retry.
            Init()
            Ena_Head(False)

        Else

            MsgBox(str, MsgBoxStyle.Critical, Text)
        End If

    End Function

    ''' <summary>
    ''' Returns True when the same supplier already has this challan reference in the current
    ''' company with a received date in the current calendar year, excluding the receipt itself when
    ''' editing. The year comes from the machine clock (Date.Now), not gDate. With a zero supplier
    ''' Tag, no query runs and the result is True. Any exception is swallowed and the result is
    ''' False.
    ''' </summary>
    Private Function ISChallanRefExists(ByVal challan As String) As Boolean

        ' WITH GRN NO CONSIDERING IN EDIT

        Dim NewChallanDs As DataSet
        Dim str As String
        Dim xd As String
        Dim flag As Boolean
        Dim WovenService As New WovenService
        Dim CurYear As String
        Dim FromDate As String
        Dim ToDate As String

        NewChallanDs = New DataSet
        flag = True


        Try


            ' SQL convert style 112 gives yyyymmdd text, so comparing it between year & "0101" and
            ' year & "1231" covers exactly one calendar year.
            CurYear = Date.Now.Year.ToString
            FromDate = CurYear & "0101"
            ToDate = CurYear & "1231"

            If txtSupplier.Tag <> 0 Then

                ' Single quotes in the challan are doubled so the value stays inside its SQL
                ' string literal.
                str = "select ChallanRef  from tblFabricRechdr where SupplierId= " & Val(txtSupplier.Tag) & " and ChallanRef = '" & Replace(challan, "'", "''") & "' and convert(varchar(10),Receiveddate,112) between '" & FromDate & "' and '" & ToDate & "' and Company_id=" & gblCompId.ToString

                If OpType = "Edit" Then
                    str = str & " and fabrecid<> " & Val(txtGrnNo.Tag)
                End If

                xd = WovenService.ExecuteQuery(Trim(str)).OuterXml
                NewChallanDs = GetDataSet(xd, "")
                If NewChallanDs Is Nothing Then flag = False
                If NewChallanDs.Tables.Count = 0 Then flag = False
                If NewChallanDs.Tables(0).Rows.Count = 0 Then flag = False
                ' The checks above can only clear the flag; this line decides the result, giving
                ' True only when exactly one table came back with at least one row.
                If NewChallanDs.Tables.Count = 1 AndAlso NewChallanDs.Tables(0).Rows.Count > 0 Then flag = True

            End If
            ISChallanRefExists = flag


        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Looks up fabric details for one barcode through the stored procedure GETBARCODEFABRIC and
    ''' encodes them as QR text into QR1Code.png in the temp folder. Nothing is returned, so callers
    ''' read that file. When the lookup returns no table or no rows, the Sub exits before writing,
    ''' and any earlier file is left in place.
    ''' </summary>
    Private Sub GetQRCode(ByVal barcode As String)

        Dim barcodeText As New System.Text.StringBuilder()
        Dim strError As String = ""
        Dim options As ZXing.QrCode.QrCodeEncodingOptions
        Dim writer As ZXing.BarcodeWriter
        Dim FabDs As Data.DataSet
        Dim Param1 As WovenServ.SqlParameter
        Dim wsStock As New WovenService
        Dim FabRecid As String
        Dim Receiveddate As String
        Dim Buyer As String
        Dim BuyerGroup As String
        Dim SamlpeType As String
        Dim Hod As String
        Dim Season As String
        Dim QtyRecvd As String
        Dim FabComp As String
        Dim GSMW As String
        Dim Color As String
        Dim qty As String
        Dim UOM As String
        Dim Rolls As String

        FabDs = New DataSet
        Param1 = New WovenServ.SqlParameter

        Param1.ParameterName = "@Fbarcode"
        Param1.DbType = WovenServ.DbType.Int64

        Param1.Value = Trim(barcode)

        Dim pAram() As WovenServ.SqlParameter = {Param1}
        Dim Strxml As String = wsStock.FillDatasetFromProcedure("GETBARCODEFABRIC", pAram).OuterXml
        ' The procedure result comes back as XML and is turned into a DataSet, which is then read
        ' from its first table.
        FabDs = GetDataSet(Strxml, "")

        Dim encoder1 As New BarcodeLib.Barcode.QRCode

        If FabDs.Tables.Count = 0 Then
            Exit Sub
        End If

        If FabDs.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If

        For i As Integer = 0 To FabDs.Tables(0).Rows.Count - 1

            FabRecid = FabDs.Tables(0).Rows(i).Item("FabRecid").ToString
            Receiveddate = FabDs.Tables(0).Rows(i).Item("Receiveddate").ToString
            Buyer = FabDs.Tables(0).Rows(i).Item("Buyer").ToString
            BuyerGroup = FabDs.Tables(0).Rows(i).Item("BuyerGroupName").ToString
            SamlpeType = FabDs.Tables(0).Rows(i).Item("SampleType").ToString
            ' CStr raises an error on a DBNull value, whereas ToString yields empty text, so HOD,
            ' Qty_Received, FabComp and NoofRoll must be non-null in the result.
            Hod = CStr(FabDs.Tables(0).Rows(i).Item("HOD"))
            Season = FabDs.Tables(0).Rows(i).Item("Season").ToString
            QtyRecvd = CStr(FabDs.Tables(0).Rows(i).Item("Qty_Received"))
            FabComp = CStr(FabDs.Tables(0).Rows(i).Item("FabComp"))
            GSMW = FabDs.Tables(0).Rows(i).Item("GSM").ToString
            Color = FabDs.Tables(0).Rows(i).Item("Color").ToString
            ' The quantity is formatted to two decimals, so 12.5 becomes "12.50", while QtyRecvd
            ' above keeps the raw text.
            qty = Format(FabDs.Tables(0).Rows(i).Item("Qty_Received"), "0.00")
            UOM = FabDs.Tables(0).Rows(i).Item("UOMDesc").ToString
            Rolls = CStr(FabDs.Tables(0).Rows(i).Item("NoofRoll"))

            ' Each returned row becomes one text line: a leading tab, then tab-separated fields,
            ' ending in CRLF. FabComp is read above but is not part of the line.
            strError = strError & vbTab & _
               FabRecid & vbTab & Receiveddate & vbTab & Buyer & vbTab & _
               BuyerGroup & vbTab & SamlpeType & vbTab & _
               Hod & vbTab & Season & vbTab & _
               QtyRecvd & vbTab & _
               GSMW & vbTab & Color & vbTab & qty & vbTab & _
               UOM & vbTab & Rolls & vbCrLf
        Next

        ' Margin 2 keeps a small quiet zone, and error correction level L gives the most data
        ' capacity for a given symbol size.
        options = New ZXing.QrCode.QrCodeEncodingOptions()
        writer = New ZXing.BarcodeWriter
        options.Margin = 2
        options.ErrorCorrection = ZXing.QrCode.Internal.ErrorCorrectionLevel.L
        writer.Format = ZXing.BarcodeFormat.QR_CODE
        writer.Options = options

        Dim qrWriter As New ZXing.BarcodeWriter()
        qrWriter.Options = options
        qrWriter.Format = ZXing.BarcodeFormat.QR_CODE


        Try
            ' One file in the temp folder is overwritten on every call, and a failed write is shown.
            Using src As Bitmap = qrWriter.Write(strError.ToString())
                Using bm As New Bitmap(src)
                    bm.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "QR1Code.png"))
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
