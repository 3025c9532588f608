' Loads one saved sample transaction from the web service and fills this form with it. GenRetrieve
' fetches the XML for a sample number and turns it into a DataSet whose tables come in pairs, each
' followed by a table holding its name. It names each data table, copies the header into text
' boxes, and copies the fabric, trim, process and approval tables into their grids. AlignGrid_Edit
' and Retrieve_AssortDetails fill the assortment grid. It then sets the enquiry and costing
' numbers, and last sets the toolbar and header/detail enabling from the view flag, OpType, the
' repeat checkbox and the approval state.
Imports system.Xml
Partial Public Class frmSample
    Inherits System.Windows.Forms.Form
#Region "  Generate Insert,Update & retrieval String           "


    'Retrieve from dataset
    Private Sub GenRetrieve(ByVal lngSampNo As Long, Optional ByVal blnView As Boolean = False, Optional ByVal intType As Long = 0)
        Dim Xmldoc As New XmlDocument
        Dim objDs As New DataSet
        Dim intCnt As Integer
        Dim clsGblSearchObj As New clsGblSearch
        Dim strFileName, strResult, StrSampleAppXML As String
        Dim resXmlDoc As XmlDocument
        Dim enType As clsGblSearch.SampleType
        ' objMark is the web service proxy, and SampleTranRetrieve on it is the only remote call
        ' this method makes.
        Dim objMark As New WovenServ.WovenService
        ' The wait cursor is reset both on the failure path and again once the data set is
        ' rebuilt, before any control is filled.
        Cursor = Cursors.WaitCursor
        Try
            'load data into the dataset
            strResult = objMark.SampleTranRetrieve(Val(lngSampNo)).OuterXml
            resXmlDoc = New XmlDocument
            resXmlDoc.LoadXml(strResult)
            objDs = cnvtToDs(resXmlDoc)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' loading the xml data into dataset and data reader from string
        strFileName = modCommon.CreateFileName("SampleRet")
        ' objDs is rebuilt here from the same XML string through modCommon.GetDataSet with a
        ' generated file name, and this data set is the one used below. From here on only the
        ' blocks with their own Try catch anything, so other errors leave the method.
        objDs = modCommon.GetDataSet(strResult, strFileName)
        Cursor = Cursors.Default
        ' With no tables, the header and grid filling is skipped, but the enquiry, costing and
        ' toolbar steps below still run.
        If objDs.Tables.Count <> 0 Then
            ' Tables are expected in pairs, so the count must be even. For example, with four
            ' tables, table 0 is named from the first cell of table 1 and table 2 from the first
            ' cell of table 3. The name tables keep their own names.
            For intCnt = 0 To objDs.Tables.Count - 1 Step 2
                objDs.Tables(intCnt).TableName = objDs.Tables(intCnt + 1).Rows(0).Item(0).ToString
            Next
            ' The header is filled only when the table exists and has a row, and only row 0 is
            ' read.
            If objDs.Tables.Contains("SampleHeader") Then
                Dim objSampleHead As DataRow
                If objDs.Tables("SampleHeader").Rows.Count > 0 Then
                    objSampleHead = objDs.Tables("SampleHeader").Rows(0)
                    txtCompany.Text = Trim(objSampleHead("Company"))
                    ' IDs go into Tag through Val, so a blank or non-numeric ID becomes 0 while
                    ' Text shows the name.
                    txtCompany.Tag = Val(objSampleHead("CompanyID"))
                    txtBuyer.Text = Trim(objSampleHead("Buyer"))
                    txtBuyer.Tag = Val(objSampleHead("BuyerID"))
                    txtGarDesc.Text = Trim(objSampleHead("Garment"))
                    txtGarDesc.Tag = Val(objSampleHead("GarmentID"))
                    txtOrderNo.Text = Trim(objSampleHead("orderNo"))
                    txtStyle.Text = Trim(objSampleHead("Style"))
                    txtArtNo.Text = Trim(objSampleHead("ArtNo"))
                    txtSeason.Text = Trim(objSampleHead("season"))
                    txtSeason.Tag = Val(objSampleHead("SeasonId"))
                    txtOrderNo.Text = Trim(objSampleHead("OrderNo"))
                    txtArtNo.Text = Trim(objSampleHead("ArtNo"))

                    txtSupplier.Text = Trim(objSampleHead("UnitName"))
                    ' Unlike the other IDs, SuppId is kept in Tag as trimmed text, not as a
                    ' number.
                    txtSupplier.Tag = Trim(objSampleHead("SuppId"))
                    ' The one Quantity value fills both the total assortment box and the quantity
                    ' box.
                    txtTotAssort.Text = Val(objSampleHead("Quantity"))
                    txtQty.Text = Val(objSampleHead("Quantity"))
                    cboSampleType.Text = Trim(objSampleHead("SampleType"))
                    txtSpecialInst.Text = Trim(objSampleHead("Instructions"))
                    TextBoxSampleRef.Text = Trim(objSampleHead("Purpose"))
                    TextBoxSampleRef.Text = Trim(objSampleHead("Purpose"))
                    txtPatternUse.Text = Trim(objSampleHead("PatternType"))
                    txtWashDesc.Text = Trim(objSampleHead("WashDesc"))
                    txtMerchand.Text = Trim(objSampleHead("UserName"))
                    txtMerchand.Tag = Val(objSampleHead("UserId"))
                    txtFabric.Text = Trim(objSampleHead("Fabric"))
                    txtPacking.Text = Trim(objSampleHead("PackingIns"))
                    txtReference.Text = Trim(objSampleHead("Reference"))
                    txtModelNo.Text = Trim(objSampleHead("ModelNo"))
                    txtUOM.Text = Trim(objSampleHead("UomDesc"))
                    txtUOM.Tag = Val(objSampleHead("UomId"))
                    ' DelReqDate must convert with CDate. A value it can't convert throws, and
                    ' nothing in this block catches it.
                    txtDelReqOn.Text = CDate(objSampleHead("DelReqDate"))
                    txtReqTime.Text = Trim(objSampleHead("ReqTime"))
                    txtAmend.Text = Trim(objSampleHead("AmendHis"))
                    TxtSampleSize.Text = Trim(objSampleHead("SampleSize"))
                    TxtFabricOrigin.Text = Trim(objSampleHead("FabricOrigin"))
                    ' 01/01/1900 marks an unset CAD received date. In that case the picker is only
                    ' unchecked and keeps whatever value it already held.
                    If CDate(objSampleHead("CadRcdDate")) <> CDate("01/01/1900") Then
                        DateTimePickerCadRcdDate.Value = objSampleHead("CadRcdDate")
                    Else
                        DateTimePickerCadRcdDate.Checked = False
                    End If
                    txtOriginalSampleReceiptDate.Text = Trim(objSampleHead("OriginalSampleReceiptDate"))
                    txtFabricRcdTargetDate.Text = Trim(objSampleHead("FabricRcdTargetDate"))
                    txtFabricRcdDate.Text = Trim(objSampleHead("FabricRcdDate"))
                    txtSampleSendingDate.Text = Trim(objSampleHead("SampleSendingDate"))
                    txtEmbroideryDesc.Text = Trim(objSampleHead("EmbroideryDesc"))
                    TextBoxPrintDesc.Text = Trim(objSampleHead("PrintDesc"))
                    TextBoxDivision.Text = Trim(objSampleHead("Division"))
                    TextBoxDivision.Tag = Val(objSampleHead("DivId"))
                    ' "Y" selects the first entry of the original sample combo. Any other value,
                    ' blank included, selects the second.
                    If Trim(objSampleHead("OrigSampleReq")) = "Y" Then
                        ComboBoxOrgSampleRef.SelectedIndex = 0
                    Else
                        ComboBoxOrgSampleRef.SelectedIndex = 1
                    End If

                    If Trim(objSampleHead("MFinished")) = "Y" Then chkEntryFinished.Checked = True Else chkEntryFinished.Checked = False
                    ' Type letters G, E, C and R each pick one option button. Any other value
                    ' leaves the option buttons as they were.
                    If Trim(objSampleHead("Type")) = "G" Then
                        OptGeneral.Checked = True
                    ElseIf Trim(objSampleHead("Type")) = "E" Then
                        OptEnquiry.Checked = True
                    ElseIf Trim(objSampleHead("Type")) = "C" Then
                        OptCosting.Checked = True
                    ElseIf Trim(objSampleHead("Type")) = "R" Then
                        OptRegular.Checked = True
                    End If

                    If Trim(objSampleHead("WITHGSP")) = "Y" Then chkWithGSP.Checked = True Else chkWithGSP.Checked = False
                End If
            End If


            Try
                ' AlignGrid_Edit is evaluated first, as the argument, so the grid is shaped before
                ' the assortment rows are written. Any error here is reported and the rest of the
                ' load goes on.
                Retrieve_AssortDetails(objDs, AlignGrid_Edit(objDs))
                ' Once the assortment is written, the last column is made current and narrowed to
                ' width 5.
                grdAssort.Col = grdAssort.MaxCols
                grdAssort.ColWidth(grdAssort.MaxCols) = 5
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            End Try
            'fabric details----------------------------------------
            Try
                ' Row n of SampleFabric (from 0) goes to grid row n+1, since grid rows start at 1.
                ' Column 1 is set to 1 for every loaded row.
                If objDs.Tables.Contains("SampleFabric") Then
                    Dim ObjRowFabDetails As DataRow
                    ' Only NullReferenceException is caught for this grid. It stops the loop,
                    ' keeps the rows already written, and moves on to the trims. Any other
                    ' exception leaves the method.
                    For intCnt = 0 To objDs.Tables("SampleFabric").Rows.Count - 1
                        ObjRowFabDetails = objDs.Tables("SampleFabric").Rows(intCnt)
                        With grdFabDetails
                            .Row = intCnt + 1
                            .Col = 1
                            .Text = 1
                            .Col = 2
                            .Text = Trim(ObjRowFabDetails("ItemCode"))
                            ' CellTag on the current cell keeps the fabric ID beside the item code
                            ' shown, and the later CellTag calls do the same for colours, UOM,
                            ' stylish and supplier.
                            .CellTag = Val(ObjRowFabDetails("FabID"))
                            .Col = 3
                            .Text = Trim(ObjRowFabDetails("Composition"))
                            .Col = 4
                            ' GSM goes through Val, so a blank or non-numeric value shows as 0.
                            ' Qty, Cons, Allow and TotCons in this grid are copied as trimmed text
                            ' instead.
                            .Text = Val(ObjRowFabDetails("GSM"))
                            .Col = 5
                            .Text = Trim(ObjRowFabDetails("Position"))
                            .Col = 6
                            .Text = Trim(ObjRowFabDetails("ColorDesc"))
                            .CellTag = Val(ObjRowFabDetails("Fabric_ColorId"))
                            .Col = 7
                            .Text = Trim(ObjRowFabDetails("Garment"))
                            .CellTag = Val(ObjRowFabDetails("Garment_ColorId"))
                            .Col = 8
                            .Text = Trim(ObjRowFabDetails("Qty"))
                            .Col = 9
                            .Text = Trim(ObjRowFabDetails("Cons"))
                            .Col = 10
                            .Text = Trim(ObjRowFabDetails("UOMCode"))
                            .CellTag = Val(ObjRowFabDetails("UOMId"))
                            .Col = 11
                            .Text = Trim(ObjRowFabDetails("Allow"))
                            .Col = 12
                            .Text = Trim(ObjRowFabDetails("TotCons"))
                            .Col = 13
                            .Text = Trim(ObjRowFabDetails("StylishDesc"))
                            .CellTag = Val(ObjRowFabDetails("StylishId"))
                            .Col = 14
                            ' "Y" flags are written as 1 and anything else as 0.
                            If Trim(ObjRowFabDetails("FromTorsatra")) = "Y" Then .Text = 1 Else .Text = 0
                            ' Some fabric columns are addressed by named constants and the rest by
                            ' literal numbers. A change to the grid's column layout must keep both
                            ' in step.
                            .Col = COLFABMainFabric
                            If Trim(ObjRowFabDetails("MainFabric")) = "Y" Then .Text = 1 Else .Text = 0

                            .Col = 16
                            .Text = Trim(ObjRowFabDetails("Source"))
                            .Col = ColFABSupplier
                            .Text = Trim(ObjRowFabDetails("AccName"))
                            .CellTag = Val(ObjRowFabDetails("SuppId"))
                            .Col = ColFABRemarks
                            .Text = Trim(ObjRowFabDetails("Remarks"))
                        End With
                    Next
                End If
            Catch ex As System.NullReferenceException
            End Try
            ' Trim details -----------------------------------------
            Try
                ' The trims follow the same row layout as the fabrics, with grid row n+1 for table
                ' row n. Here Qty, Cons, Allow and TotCons go through Val, so blanks show as 0.
                If objDs.Tables.Contains("SampleTrims") Then
                    Dim ObjRowTrimDetails As DataRow
                    For intCnt = 0 To objDs.Tables("SampleTrims").Rows.Count - 1
                        ObjRowTrimDetails = objDs.Tables("SampleTrims").Rows(intCnt)
                        With grdTrimDetails
                            .Row = intCnt + 1
                            .Col = 1
                            .Text = 1
                            .Col = 2
                            .Text = Trim(ObjRowTrimDetails("ItemCode"))
                            .CellTag = Val(ObjRowTrimDetails("TrimID"))
                            .Col = 3
                            .Text = Trim(ObjRowTrimDetails("Garment"))
                            .CellTag = Val(ObjRowTrimDetails("Garment_ColorId"))
                            .Col = 4
                            .Text = Trim(ObjRowTrimDetails("GrSize"))
                            .Col = 5
                            .Text = Val(ObjRowTrimDetails("Qty"))
                            .Col = 6
                            .Text = Val(ObjRowTrimDetails("Cons"))
                            .Col = 7
                            .Text = Trim(ObjRowTrimDetails("UomCode"))
                            .CellTag = Val(ObjRowTrimDetails("UOMId"))
                            .Col = 8
                            .Text = Val(ObjRowTrimDetails("Allow"))
                            .Col = 9
                            .Text = Val(ObjRowTrimDetails("TotCons"))
                            .Col = 10
                            .Text = Trim(ObjRowTrimDetails("StylishDesc"))
                            .CellTag = Val(ObjRowTrimDetails("StylishId"))
                            .Col = 11
                            ' As in the fabric grid, FromTorsatra "Y" becomes 1 and anything else
                            ' 0.
                            If Trim(ObjRowTrimDetails("FromTorsatra")) = "Y" Then .Text = 1 Else .Text = 0
                            .Col = 12
                            .Text = Trim(ObjRowTrimDetails("source"))
                            .Col = 13
                            .Text = Trim(ObjRowTrimDetails("AccName"))
                            .CellTag = Val(ObjRowTrimDetails("suppId"))
                            .Col = 14
                            .Text = Trim(ObjRowTrimDetails("Remarks"))
                        End With
                    Next
                End If
            Catch ex As System.NullReferenceException
            End Try
            ' process details
            Try
                ' Same NullReferenceException handling as the fabric and trim grids: a failure
                ' stops only this grid's loop.
                If objDs.Tables.Contains("SampleProcess") Then
                    Dim ObjRowProcessDetails As DataRow
                    For intCnt = 0 To objDs.Tables("SampleProcess").Rows.Count - 1
                        ObjRowProcessDetails = objDs.Tables("SampleProcess").Rows(intCnt)
                        With grdProcessDetails
                            ' SetText writes column 1 of the row directly. Row and Col are then
                            ' moved to that same cell so the process ID can be kept as its tag.
                            .SetText(1, intCnt + 1, Trim(ObjRowProcessDetails("ProdName")))
                            .Row = intCnt + 1
                            .Col = 1
                            .CellTag = Val(ObjRowProcessDetails("ProdProcessID"))
                        End With
                    Next
                End If
            Catch ex As System.NullReferenceException
            End Try
            Try
                If objDs.Tables.Contains("SampleApproval") Then
                    Dim ObjRowAppDetails As DataRow
                    For intCnt = 0 To objDs.Tables("SampleApproval").Rows.Count - 1
                        ObjRowAppDetails = objDs.Tables("SampleApproval").Rows(intCnt)
                        With grdAppDetails
                            ' The description goes to column 1 and the expected date, through
                            ' CDate, to column 2 of the same grid row.
                            .SetText(1, intCnt + 1, Trim(ObjRowAppDetails("AppDesc")))
                            .Row = intCnt + 1
                            .Col = 2
                            .Text = CDate(ObjRowAppDetails("ExpDt"))
                        End With
                    Next
                End If
            Catch ex As System.NullReferenceException
            End Try
        End If
        'Enquiry
        If objDs.Tables.Contains("SampleEnquiry") Then
            Dim objSampleEnq As DataRow
            ' Row 0 is read without a row count check, so this table must have at least one row.
            ' Column lookups by name ignore case, so "EnqSno" and "EnqsNo" refer to the same
            ' column.
            objSampleEnq = objDs.Tables("SampleEnquiry").Rows(0)
            If objDs.Tables("SampleEnquiry").Columns.Contains("EnqSno") Then
                If Val(objSampleEnq("EnqsNo")) <> 0 Then
                    ' Text shows EnqsNo, while Tag keeps EnqNo. The enquiry date goes only into
                    ' the date box's Tag, not its Text.
                    TxtEnqNo.Text = Val(objSampleEnq("EnqsNo"))
                    TxtEnqNo.Tag = Val(objSampleEnq("EnqNo"))
                    txtEnqDt.Tag = CDate(objSampleEnq("EnqDt"))
                Else
                    ' A zero enquiry number clears the number and its tag, and the date tag
                    ' defaults to today.
                    TxtEnqNo.Text = ""
                    TxtEnqNo.Tag = ""
                    txtEnqDt.Tag = Today
                End If
            End If
        End If

        'Costing
        If objDs.Tables.Contains("SampleCost") Then
            Dim objSampleCost As DataRow
            ' Row 0 is read without a row count check here too, and the column name check ignores
            ' case like the enquiry one.
            objSampleCost = objDs.Tables("SampleCost").Rows(0)
            If objDs.Tables("SampleCost").Columns.Contains("CostsNo") Then
                If Val(objSampleCost("CostsNo")) <> 0 Then
                    ' Text shows CostsNo and Tag keeps CostNo. Unlike the enquiry date, the cost
                    ' date goes into Text.
                    txtCostNo.Text = Val(objSampleCost("CostsNo"))
                    txtCostNo.Tag = Val(objSampleCost("CostNo"))
                    txtCostDt.Text = CDate(objSampleCost("CostDt"))
                Else
                    ' A zero cost number clears the number and its tag, and the date text defaults
                    ' to today.
                    txtCostNo.Text = ""
                    txtCostNo.Tag = ""
                    txtCostDt.Text = Today
                End If
            End If
        End If
        If blnView = True Then
            ' View mode only hides toolbar button 1. Header and detail enabling are left as they
            ' were.
            tbrGeneral.Buttons(1).Visible = False
        Else
            ' A new entry with the repeat box ticked gets the add toolbar, with header fields
            ' locked and detail fields open.
            If OpType = "New" And ChkRepeat.Checked = True Then
                ToolbarWhenAdd(tbrGeneral)
                Ena_Head(False)
                Ena_Det(True)
            Else
                ' A missing SampleHeader table or row is treated as not approved. Approval is
                ' compared against "Y".
                If objDs.Tables.Contains("SampleHeader") AndAlso objDs.Tables("SampleHeader").Rows.Count > 0 AndAlso objDs.Tables("SampleHeader").Rows(0).Item("Approved") = "Y" Then
                    ' An approved sample gets the edit/delete toolbar with buttons 8 and 2 hidden.
                    ToolbarWhenEditOrDelete(tbrGeneral)
                    tbrGeneral.Buttons(8).Visible = False
                    tbrGeneral.Buttons(2).Visible = False
                Else
                    ' A form Tag of "Approved" has the same effect as the Approved flag in the
                    ' data.
                    If Me.Tag = "Approved" Then
                        ToolbarWhenEditOrDelete(tbrGeneral)
                        tbrGeneral.Buttons(8).Visible = False
                        tbrGeneral.Buttons(2).Visible = False
                    Else
                        ' A sample not approved keeps button 2, and only button 8 is hidden.
                        ToolbarWhenEditOrDelete(tbrGeneral)
                        tbrGeneral.Buttons(8).Visible = False
                    End If
                End If
                ' Every non-view path except new-with-repeat ends with the header enabled, details
                ' disabled, and the sample number editable.
                Ena_Head(True)
                Ena_Det(False)
                txtSampNo.ReadOnly = False

                txtSampNo.Enabled = True
            End If
        End If
    End Sub


#End Region
End Class
