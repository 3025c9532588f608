' Saves a trim purchase order. It packs the form's header fields, the chosen grid lines and the
' tax lines into one DataSet of three tables, converts that to XML with GetXMLDoc, and sends it to
' the WovenService TrimPurchaseSave call. Save first runs Valid_ToSave and Tax_Valid and stops if
' either fails, then calls Total before any amount is read. The reply is split on "#": a single
' piece is shown as an error, while more pieces mean success. For a new order, the second piece
' becomes the order key that DispPO uses to show the order number. The form-level OpType value
' decides which grid lines are sent and how each one is tagged.
Imports System.Data.SqlClient
Imports Target.WovenServ
Imports VB = Microsoft.VisualBasic
Partial Public Class frmTrimPurchaseOrder
   Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three tables are built in order: tblTrimPurHdr, tblTrimPurDtl, then tblPoTaxDtl. Their
    ''' table and column names are what GetXMLDoc turns into the XML the service receives, so
    ''' renaming or retyping a column changes what is sent.
    ''' </summary>
    Private Sub Save()
        If Valid_ToSave() = False Then Exit Sub
        If Tax_Valid() = False Then Exit Sub
        Dim lngCurrentRowPosition, lngPos, lngRowCount, lngstartRow, lngendRow As Long
        Dim ds As New DataSet()
        lngPos = 0
        Dim objDoc As New System.Xml.XmlDocument
        Dim Service As New WovenService
        Dim PoDt, delDt, s1, s2, s3, dt1, od1, itdt1, PoType, PurType As String
        Dim dt As DataTable
        Dim r As DataRow
        Dim drRow As DataRow

        ' The wait cursor goes back to default either in the catch block or once a reply has come
        ' back.
        Me.Cursor = Cursors.WaitCursor
        ' If neither option is checked, PoType stays Nothing and Trim turns it into an empty
        ' string in the row. PurType below behaves the same way.
        If OptFabric.Checked = True Then
            PoType = "R"
        ElseIf optCombined.Checked = True Then
            PoType = "C"
        End If

        If optRegular.Checked = True Then
            PurType = "R"
        ElseIf OptAdd.Checked = True Then
            PurType = "A"
        End If
        ' Total runs before the header reads txtNetAmt, txtTaxTotal and txtBeforeNetAmount, so
        ' those fields are read after it has run.
        Call Total()
        'Header Table

        dt = New DataTable("tblTrimPurHdr")
        With dt
            .Columns.Add("PoNo", Type.GetType("System.Int32"))
            .Columns.Add("Finyear", Type.GetType("System.Int32"))
            .Columns.Add("PoDt", Type.GetType("System.String"))
            .Columns.Add("DelDt", Type.GetType("System.String"))
            .Columns.Add("PoType", Type.GetType("System.String"))
            .Columns.Add("VendorID", Type.GetType("System.Int32"))
            .Columns.Add("Reference", Type.GetType("System.String"))
            .Columns.Add("CompanyID", Type.GetType("System.Int32"))
            .Columns.Add("PurType", Type.GetType("System.String"))
            .Columns.Add("BDetails", Type.GetType("System.String"))
            .Columns.Add("MDetails", Type.GetType("System.String"))
            .Columns.Add("PDestination", Type.GetType("System.String"))
            .Columns.Add("POrigin", Type.GetType("System.String"))
            .Columns.Add("FShip1", Type.GetType("System.String"))
            .Columns.Add("FShip2", Type.GetType("System.String"))
            .Columns.Add("FPMTBY", Type.GetType("System.String"))
            .Columns.Add("FTerms", Type.GetType("System.String"))
            .Columns.Add("FPTransmit", Type.GetType("System.String"))
            .Columns.Add("FMode", Type.GetType("System.String"))
            .Columns.Add("Curr", Type.GetType("System.String"))
            .Columns.Add("Source", Type.GetType("System.String"))
            .Columns.Add("ProcessPoNo", Type.GetType("System.String"))
            .Columns.Add("TaxID", Type.GetType("System.Int32"))
            .Columns.Add("SurPer", Type.GetType("System.Double"))
            .Columns.Add("TaxPer", Type.GetType("System.Double"))
            .Columns.Add("TaxAmt", Type.GetType("System.Double"))
            .Columns.Add("SurAmt", Type.GetType("System.Double"))
            .Columns.Add("NetAmt", Type.GetType("System.Double"))
            .Columns.Add("TotAmt", Type.GetType("System.Double"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("ToUnit", Type.GetType("System.Int32"))
            .Columns.Add("Type", Type.GetType("System.String"))
            .Columns.Add("OrderID", Type.GetType("System.Int32"))

            .Columns.Add("Optype", Type.GetType("System.String"))
            .Columns.Add("OtherTaxCap", Type.GetType("System.String"))
            .Columns.Add("OtherTaxAmt", Type.GetType("System.Double"))
            .Columns.Add("AdjCap", Type.GetType("System.String"))
            .Columns.Add("RndAmt", Type.GetType("System.Double"))
            .Columns.Add("SampleNo", Type.GetType("System.Int32"))
            .Columns.Add("ProcPurNo", Type.GetType("System.String"))
            .Columns.Add("ExRate", Type.GetType("System.Double"))
            .Columns.Add("ProcPONO", Type.GetType("System.Int64"))
            .Columns.Add("ETD", Type.GetType("System.String"))
            .Columns.Add("ETA", Type.GetType("System.String"))
            .Columns.Add("PartShip", Type.GetType("System.String"))
            .Columns.Add("TranShip", Type.GetType("System.String"))
            .Columns.Add("ExcessQty", Type.GetType("System.String"))
            .Columns.Add("DrawBack", Type.GetType("System.String"))
            .Columns.Add("BankID", Type.GetType("System.Int32"))
            .Columns.Add("Process", Type.GetType("System.String"))
            .Columns.Add("ToSupp", Type.GetType("System.String"))
            .Columns.Add("TestRpt", Type.GetType("System.String"))
            .Columns.Add("EntryId", Type.GetType("System.Int64"))


        End With
        drRow = dt.NewRow()
        ' Keys such as order, vendor and company come from control Tag values, not the visible
        ' text. Val gives 0 when a Tag is empty or not numeric.
        drRow("PONo") = Val(txtPoNo.Tag)
        drRow("Finyear") = Val(finyear)
        ' The date is built as year, month and day joined with no separators. Month and day get a
        ' leading "0" only when they are below COLSIZE. CDate throws if the text is not a date,
        ' and nothing here catches that.
        PoDt = Year(CDate(txtPoDT.Text)) & IIf(Month(CDate(txtPoDT.Text)) < COLSIZE, "0" & Month(CDate(txtPoDT.Text)), Month(CDate(txtPoDT.Text))) & IIf(Day(CDate(txtPoDT.Text)) < COLSIZE, "0" & Day(CDate(txtPoDT.Text)), Day(CDate(txtPoDT.Text)))
        drRow("PoDt") = PoDt
        delDt = Year(CDate(txtDelDt.Text)) & IIf(Month(CDate(txtDelDt.Text)) < COLSIZE, "0" & Month(CDate(txtDelDt.Text)), Month(CDate(txtDelDt.Text))) & IIf(Day(CDate(txtDelDt.Text)) < COLSIZE, "0" & Day(CDate(txtDelDt.Text)), Day(CDate(txtDelDt.Text)))
        drRow("DelDt") = delDt
        drRow("Potype") = Trim(PoType)
        drRow("VendorID") = Val(txtVendor.Tag)
        drRow("CompanyID") = Val(lblCompany.Tag)
        drRow("PurType") = Trim(PurType)
        drRow("BDetails") = Trim(txtDetails.Text)
        drRow("MDetails") = Trim(txtOtherInst.Text)
        drRow("PDestination") = Trim(txtPortDest.Text)
        drRow("POrigin") = Trim(txtPortOrigin.Text)
        drRow("FShip1") = Trim(txtShip1.Text)
        drRow("FShip2") = Trim(txtShip2.Text)
        drRow("FPMTBY") = Trim(cboPayment.Text)
        drRow("FTerms") = Trim(txtDays.Text)
        drRow("FpTransmit") = Trim(txtPortTransit.Text)
        drRow("FMode") = Trim(cboTransport.Text)
        drRow("Curr") = Trim(txtCurr.Text)
        drRow("Source") = Trim(cboSource.Text)
        ' ProcessPoNo is a String column but gets the numeric Val of the tag. ProcPoNo below gets
        ' the same value as Int64, while ProcPurNo gets the visible text.
        drRow("ProcessPoNo") = Val(txtProcPoNo.Tag)
        drRow("SampleNo") = Val(0)
        If optRegular.Checked = True Then
            ' Example: IPONO text "45" and style "ST1" give " IPONO - 45/'ST1'", keeping the
            ' leading space because this string is not trimmed. Val ignores anything after the
            ' leading number in txtIpoNo.
            drRow("Reference") = " IPONO - " & Val(txtIpoNo.Text) & "/'" & Trim(txtStyle.Text) & "'"
        Else
            drRow("Reference") = Trim("")
        End If
        drRow("NetAmt") = Val(txtNetAmt.Text)
        drRow("Remarks") = Trim(txtRemarks.Text)

        'Calculation Taken Out
        drRow("TaxID") = 1
        ' Surcharge and tax percentages are fixed at zero and TaxID at 1. Only the tax total
        ' travels in the header; each tax line goes into tblPoTaxDtl.
        drRow("SurPer") = 0
        drRow("TaxPer") = 0
        drRow("taxAMt") = Val(txtTaxTotal.Text)
        drRow("SurAmt") = 0
        drRow("OtherTaxCap") = ""
        drRow("OtherTaxAmt") = 0



        drRow("TotAmt") = Val(txtBeforeNetAmount.Text)
        drRow("ToUnit") = Val(txtUnit.Tag)
        drRow("Type") = Trim(CStr(lblGoods.Tag))
        drRow("OrderID") = Val(txtOrderNo.Tag)
        drRow("ToSupp") = Trim(txtSupp.Text)
        drRow("OpType") = OpType

        drRow("AdjCap") = Trim(cboPlus.Text)
        drRow("RndAmt") = Val(txtPlus.Text)
        drRow("ProcPurNo") = Trim(txtProcPoNo.Text)
        drRow("ProcPoNo") = Val(txtProcPoNo.Tag)
        ' Only the source text "Local" zeroes the exchange rate. Any other source sends the number
        ' in txtExRate.
        If cboSource.Text = "Local" Then
            drRow("exRate") = Val(0)
        Else
            drRow("ExRate") = Val(txtExRate.Text)
        End If

        ' ETA and ETD use the pickers' Value, so no parsing can fail here. They are formatted the
        ' same way as PoDt.
        itdt1 = (Year(txtETA.Value) & IIf(Month(txtETA.Value) < COLSIZE, "0" & Month(txtETA.Value), Month(txtETA.Value)) & IIf(Day(txtETA.Value) < COLSIZE, "0" & Day(txtETA.Value), Day(txtETA.Value)))
        drRow("ETA") = itdt1
        od1 = (Year(txtETD.Value) & IIf(Month(txtETD.Value) < COLSIZE, "0" & Month(txtETD.Value), Month(txtETD.Value)) & IIf(Day(txtETD.Value) < COLSIZE, "0" & Day(txtETD.Value), Day(txtETD.Value)))
        drRow("ETD") = od1
        drRow("PartShip") = Trim(cboPartShip.Text)
        drRow("TranShip") = Trim(CboTranShip.Text)
        drRow("ExcessQty") = Trim(txtExQty.Text)
        If chkDrawBack.Checked = True Then
            drRow("DrawBack") = "Y"
        Else
            drRow("DrawBack") = "N"
        End If
        If chkTestReport.Checked = True Then
            drRow("TestRpt") = "Y"
        Else
            drRow("TestRpt") = "N"
        End If
        drRow("Process") = Trim(cboProcess.Text)
        drRow("BankId") = Val(txtBank.Tag)

        ' The entering user is taken from the global user ID.
        drRow("EntryId") = Val(gblUserId)

        dt.Rows.Add(drRow)
        ds.Tables.Add(dt)

        'detail table
        dt = New DataTable("tblTrimPurDtl")
        With dt

            .Columns.Add("RowType", Type.GetType("System.Int32"))
            .Columns.Add("PoNo", Type.GetType("System.Int32"))
            .Columns.Add("POSLNo", Type.GetType("System.Int32"))
            .Columns.Add("TrimId", Type.GetType("System.Int32"))
            .Columns.Add("SPNO", Type.GetType("System.Int32"))
            .Columns.Add("Allow", Type.GetType("System.Double"))
            .Columns.Add("nRate", Type.GetType("System.Double"))
            .Columns.Add("nQty", Type.GetType("System.Double"))
            .Columns.Add("Amount", Type.GetType("System.Double"))
            .Columns.Add("Unit", Type.GetType("System.String"))
            .Columns.Add("ActConvQty", Type.GetType("System.Double"))
            .Columns.Add("FstConvQty", Type.GetType("System.Double"))
            .Columns.Add("FstUnit", Type.GetType("System.String"))
            .Columns.Add("FstActQty", Type.GetType("System.Double"))
            .Columns.Add("SndConvQty", Type.GetType("System.Double"))
            .Columns.Add("SndUnit", Type.GetType("System.String"))
            .Columns.Add("SndActQty", Type.GetType("System.Double"))
            .Columns.Add("Color", Type.GetType("System.String"))
            .Columns.Add("ASize", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
            .Columns.Add("SDelDt", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))

        End With
        With grdDetails
            ' Grid access works like a cursor: each .Row and .Col assignment picks the cell whose
            ' Text or CellTag is read next. The order of these assignments therefore matters, and
            ' a read with no new .Col uses the last column set. Rows run from 1 to MaxRows.
            For lngCurrentRowPosition = 1 To .MaxRows
                drRow = dt.NewRow()
                .Row = lngCurrentRowPosition
                .Col = 2
                drRow("POSLNO") = Val(.CellTag)
                .Col = 5
                drRow("TrimId") = Val(.CellTag)
                .Col = 4
                drRow("SpNo") = Val(.CellTag)
                ' Several cells carry two values. The visible Text feeds one column and the hidden
                ' CellTag another; for example, COLALLOW's Text is Allow while its CellTag becomes
                ' SndConvQty.
                .Col = COLALLOW
                drRow("Allow") = Val(.Text)
                .Col = COLRATE
                drRow("nRate") = Val(.Text)
                .Col = 16
                drRow("nQty") = Val(.Text)
                .Col = COLAMT
                drRow("Amount") = Val(.Text)
                .Col = COLREQDT
                ' A required date that is not a valid date falls back to the header delivery date,
                ' so every detail row gets an SDelDt.
                If IsDate(.Text) = True Then
                    dt1 = DtToYMD(CDate(.Text))
                Else
                    dt1 = DtToYMD(CDate(txtDelDt.Text))
                End If

                drRow("SDelDt") = dt1
                .Col = COLUNIT
                drRow("Unit") = Trim(.Text)

                .Col = COLUNIT
                drRow("ActConvQty") = Val(.CellTag)
                .Col = COLITSTYLE
                drRow("FstConvQty") = Val(.CellTag)
                .Col = COLSTOCK
                drRow("FstUnit") = Trim(.CellTag)
                .Col = COLESTQTY
                drRow("FstActQty") = Val(.CellTag)

                .Col = COLALLOW
                drRow("SndConvQty") = Val(.CellTag)
                .Col = COLTOTQTY
                drRow("SndUnit") = Trim(.CellTag)
                .Col = 16
                drRow("SndActQty") = Val(.CellTag)
                .Col = 9
                drRow("Color") = Trim(.CellTag)
                .Col = COLSIZE
                drRow("ASize") = Trim(.CellTag)
                .Col = ColRemarks
                drRow("Remarks") = Trim(.Text)
                drRow("OpType") = Trim(OpType)
                .Row = lngCurrentRowPosition
                ' Column 1 acts as a selection flag with value 1. In New mode only selected rows
                ' are sent, all with RowType 0.
                If OpType = "New" Then
                    .Col = 1
                    If Val(.Text) = 1 Then
                        drRow("RowType") = "0"
                        dt.Rows.Add(drRow)
                    End If
                ElseIf OpType = "Edit" Then
                    .Col = 1
                    If Val(.Text) = 1 Then
                        .Col = COLAMT
                        If Val(.CellTag) = 0 Then
                            drRow("RowType") = "0"
                            dt.Rows.Add(drRow)
                        Else
                            drRow("RowType") = "1"
                            dt.Rows.Add(drRow)
                        End If
                    Else
                        ' .Col is still 1 at this point, so the "Closed" check reads column 1's
                        ' text; a row showing "Closed" there is never sent.
                        If Trim(.Text) <> "Closed" Then
                            .Col = COLAMT
                            If Val(.CellTag) <> 0 Then
                                drRow("RowType") = "3"
                                dt.Rows.Add(drRow)
                            End If
                        End If

                    End If
                End If
            Next
        End With
        ds.Tables.Add(dt)
        'tax table
        Dim tbl As New DataTable()
        Dim dr As DataRow

        tbl = New DataTable("tblPoTaxDtl")
        With tbl
            .Columns.Add("TaxName1", Type.GetType("System.String"))
            .Columns.Add("TaxName2", Type.GetType("System.String"))
            .Columns.Add("PoType", Type.GetType("System.String"))
            .Columns.Add("TaxPer1", Type.GetType("System.Double"))
            .Columns.Add("TaxPer2", Type.GetType("System.Double"))
            .Columns.Add("TaxAmt1", Type.GetType("System.Double"))
            .Columns.Add("TaxAmt2", Type.GetType("System.Double"))
            .Columns.Add("SlNo", Type.GetType("System.Int32"))

        End With
        ' A blank row with SlNo 0 always goes first, so tblPoTaxDtl has at least one row even when
        ' no tax line is selected.
        dr = tbl.NewRow()
        dr("TaxName1") = ""
        dr("TaxName2") = ""
        dr("PoType") = ""
        dr("TaxPer1") = 0
        dr("TaxPer2") = 0
        dr("TaxAmt1") = 0
        dr("TaxAmt2") = 0
        dr("SlNo") = 0
        tbl.Rows.Add(dr)
        ' Only tax grid rows whose column 1 value is non-zero are sent. SlNo keeps the grid row
        ' number, so the numbers can skip.
        With grdTaxDtl
            For lngCurrentRowPosition = 1 To .MaxRows
                .Row = lngCurrentRowPosition
                .Col = 1
                If Val(.Value) <> 0 Then
                    dr = tbl.NewRow()
                    .Col = 2
                    dr("TaxName1") = Trim(.Text)
                    .Col = 5
                    dr("TaxName2") = Trim(.Text)
                    .Col = 2
                    ' PoType is always "T" for grid tax rows, unlike the blank first row; the .Col
                    ' assignment just above has no effect on it.
                    dr("PoType") = "T" 'tax
                    .Col = 3
                    dr("TaxPer1") = Val(.Text)
                    .Col = 6
                    dr("TaxPer2") = Val(.Text)
                    .Col = 4
                    dr("TaxAmt1") = Val(.Text)
                    .Col = 7
                    dr("TaxAmt2") = Val(.Text)
                    dr("SlNo") = lngCurrentRowPosition
                    tbl.Rows.Add(dr)
                End If
            Next
        End With
        ds.Tables.Add(tbl)
        '====================================================================
        Service = New WovenService()
        Service.Timeout = -1
        Dim scml As String
        Try

            ' Any exception from building the XML or from the call itself is shown in a critical
            ' message box. The save then stops with the form left as it was.
            scml = Service.TrimPurchaseSave(GetXMLDoc(ds))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try
        Service.Dispose()


        ' Split always returns at least one piece, so the two branches cover every reply. Example:
        ' a reply "x#123" yields two pieces, and in New mode "123" becomes txtPoNo.Tag.
        Dim words() As String = scml.Split("#")
        Me.Cursor = Cursors.Default
        If words.Length = 1 Then
            MsgBox(scml, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        ElseIf words.Length > 1 Then
            ' In Edit mode the key is already on the tag, so only a new order refreshes the
            ' displayed number.
            If OpType = "New" Then
                txtPoNo.Tag = words(1)
                Call DispPO()
            End If
            TabControl1.SelectedIndex = 0
            MsgBox("Records Saved", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)

        End If
        ' This point is reached only after a successful reply, because the single-piece branch
        ' exits first. XmlDs must already hold a TrimPur table with a row 0. The payment,
        ' transport and terms values are copied before WriteXml, Print and Init run in that order.
        XmlDs.Tables("TrimPur").Rows(0)("ModeOfPay") = cboPayment.Text
        XmlDs.Tables("TrimPur").Rows(0)("ModeOfTran") = cboTransport.Text
        XmlDs.Tables("TrimPur").Rows(0)("PayTerm") = txtDays.Text
        WriteXml()
        Call Print()
        Call Init()
    End Sub

    ''' <summary>
    ''' Looks up PurNo for the key in txtPoNo.Tag and shows it in txtPoNo.Text. The key goes through
    ''' Val, so the query always gets a number rather than raw text. Any error, including an empty
    ''' result where Rows(0) does not exist, is swallowed and the text stays as it was.
    ''' </summary>
    Private Sub DispPO()
        Dim strsql As String
        Dim xmlstr As String
        Dim Service As New WovenService
        Dim ds As New DataSet()

        Try
            strsql = "Select PurNo from tblTrimPurhdr where PoNo=" & Val(txtPoNo.Tag) & ""
            xmlstr = Service.ExecuteQuery(Trim(strsql)).OuterXml
            ds = GetDataSet(xmlstr, "")
            If ds.Tables.Count > 0 Then
                txtPoNo.Text = Trim(ds.Tables(0).Rows(0)("PurNo"))
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
