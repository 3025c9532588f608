Imports System.Data.SqlClient
Imports System.Xml
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Public Class FormTrimPurchase
    Inherits System.Windows.Forms.Form

    Private Sub Save()

        Dim errDesc As String
        Dim errMsg As String
        Dim dr As DataRow
        Dim ds As DataSet
        Dim dt As DataTable
        Dim i As Long
        Dim iIpoId As Long
        Dim sCurrency, sVendor As String
        Dim dr2 As DataRow
        Dim ds2 As DataSet
        Dim dt2 As DataTable
        Dim objwoven As Target.WovenServ.WovenService
        Dim xmlDoc As XmlDocument
        Dim ex As Exception
        Dim sType As String
        Dim sOrderType As String
        ' Deletes skip every check. For other operations the four validators run in order, and the
        ' first one that returns False stops the save before anything is built or sent.
        If OpType <> "Delete" Then
            If Valid_ToSave() = False Then
                Exit Sub
            End If
            If Valid_ToSaveDelivery() = False Then
                Exit Sub
            End If
            If Valid_ToSaveTemplate() = False Then
                Exit Sub
            End If
            If Valid_Address_ToSave() = False Then
                Exit Sub
            End If
        End If
        ds2 = New DataSet
        iIpoId = 0
        xmlDoc = New XmlDocument
        objwoven = New Target.WovenServ.WovenService
        ' The wait cursor is set back to the default after the service call, on both the success
        ' path and the failure path.
        Me.Cursor = Cursors.WaitCursor

        If RadioButtonOrder.Checked = True Then
            sOrderType = "O"
        ElseIf RadioButtonGeneral.Checked Then
            sOrderType = "G"
        End If

        If RatioButtonRegular.Checked Then
            sType = "R"
        ElseIf RatioButtonAddition.Checked Then
            sType = "A"
        End If


        ' Tables go into this DataSet in a fixed order: terms template, template details, optional
        ' attachment tables, PO header, PO details, delivery address. The service receives each
        ' table under the name given here.
        ds = New DataSet("Root")

        dt = New DataTable("tblTermsTemplate")
        With dt
            .Columns.Add("Terms_Template_Id", Type.GetType("System.Int64"))
            .Columns.Add("Terms_TemplateName", Type.GetType("System.String"))
            .Columns.Add("TemplateType", Type.GetType("System.String"))
        End With
        dr = dt.NewRow
        ' Val of an empty or non-numeric Tag gives 0, so with no template chosen the id sent is 0.
        dr("Terms_Template_Id") = Val(TextBoxTemplate.Tag)
        dr("Terms_TemplateName") = Trim(TextBoxTemplate.Text)
        dr("TemplateType") = "T"
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        dt = New DataTable("tblTermsTemplateDtl")
        With dt
            .Columns.Add("Terms_Template_Id", Type.GetType("System.Int64"))
            .Columns.Add("Terms_Template_Detail_Id", Type.GetType("System.Int64"))
            .Columns.Add("Terms_Particulars", Type.GetType("System.String"))
            .Columns.Add("Terms_Detail", Type.GetType("System.String"))
        End With

        ' Only rows whose column 1 holds 1 (ticked) are copied. With MaxRows 0 the loop does
        ' nothing, and an empty detail table is still sent.
        For i = 1 To GridTemplate.MaxRows

            GridTemplate.Row = i
            GridTemplate.Col = 1
            If Val(GridTemplate.Text) = 1 Then
                dr = dt.NewRow
                With GridTemplate
                    dr("Terms_Template_Id") = Val(TextBoxTemplate.Tag)
                    ' Template detail ids are always sent as 0, so each row is linked only through
                    ' the template id.
                    dr("Terms_Template_Detail_Id") = 0
                    .Col = 2
                    dr("Terms_Particulars") = Trim(.Text)
                    .Col = 3
                    dr("Terms_Detail") = Trim(.Text)
                    dt.Rows.Add(dr)
                End With
            End If
        Next

        ds.Tables.Add(dt)

        ' Without attachments nothing is added. When DataAttach has any table it must also have a
        ' second one, because Tables(1) is read without a check.
        If DataAttach Is Nothing Then
        Else
            If DataAttach.Tables.Count > 0 Then
                ' Copy gives a new table, which is needed because a DataTable can belong to only
                ' one DataSet. Renaming the copy leaves DataAttach's own table names unchanged.
                ds.Tables.Add(DataAttach.Tables(0).Copy)
                ds.Tables(ds.Tables.Count - 1).TableName = "tbldocattach"
                ds.Tables.Add(DataAttach.Tables(1).Copy)
                ds.Tables(ds.Tables.Count - 1).TableName = "tbldocattachDtl"
            End If
        End If



        dt = New DataTable("tblTrimPurchaseHdr")
        With dt
            .Columns.Add("Trim_Po_Id", Type.GetType("System.Int64"))
            .Columns.Add("Trim_Pono", Type.GetType("System.String"))
            .Columns.Add("Trim_PoDate", Type.GetType("System.String"))
            .Columns.Add("Trim_DelDate", Type.GetType("System.String"))
            .Columns.Add("PurType_O_G", Type.GetType("System.String"))
            .Columns.Add("PoType_R_A", Type.GetType("System.String"))
            .Columns.Add("Vendor_Id", Type.GetType("System.Int64"))
            .Columns.Add("Company_Id", Type.GetType("System.Int64"))
            .Columns.Add("Currc", Type.GetType("System.String"))
            .Columns.Add("Source", Type.GetType("System.String"))
            .Columns.Add("SourceType", Type.GetType("System.String"))
            .Columns.Add("LCTerms", Type.GetType("System.String"))
            .Columns.Add("PaymentTerms", Type.GetType("System.String"))
            .Columns.Add("PaymentMode", Type.GetType("System.String"))
            .Columns.Add("Bank_Id", Type.GetType("System.Int64"))
            .Columns.Add("TotalAmount", Type.GetType("System.Double"))
            .Columns.Add("Terms_Template_Id", Type.GetType("System.Int64"))
            .Columns.Add("DocAttachId", Type.GetType("System.Int32"))
            .Columns.Add("Approved", Type.GetType("System.String"))
            .Columns.Add("ApprovedDate", Type.GetType("System.String"))
            .Columns.Add("Approved_User_Id", Type.GetType("System.Int64"))
            .Columns.Add("PoClose", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.String"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modified_By", Type.GetType("System.String"))
            .Columns.Add("Modified_Date", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        dr("Trim_Po_Id") = Val(TextBoxPONo.Tag)
        ' Val turns the PO number text into a number before it is stored in a string column. For
        ' example, "00125" becomes "125" and blank text becomes "0".
        dr("Trim_Pono") = Val(TextBoxPONo.Text)
        ' Dates are sent as strings formatted by DtToYMD, not as DateTime values.
        dr("Trim_PoDate") = DtToYMD(DateTimePickerPODate.Value)
        dr("Trim_DelDate") = DtToYMD(DateTimePickerDelDate.Value)
        ' If neither radio of a pair is checked, the matching type column stays DBNull.
        If RadioButtonOrder.Checked = True Then
            dr("PurType_O_G") = "O"
        ElseIf RadioButtonGeneral.Checked Then
            dr("PurType_O_G") = "G"
        End If

        If RatioButtonRegular.Checked Then
            dr("PoType_R_A") = "R"
        ElseIf RatioButtonAddition.Checked Then
            dr("PoType_R_A") = "A"
        End If

        dr("Vendor_Id") = Val(TextBoxVendor.Tag)
        dr("Company_Id") = Val(TextBoxCompany.Tag)
        dr("Currc") = Trim(TextBoxCurrency.Text)
        ' Source index 0 is Local. Every other index, including -1 for no selection, is Import.
        If ComboBoxSource.SelectedIndex = 0 Then
            dr("Source") = "Local"
        Else
            dr("Source") = "Import"
        End If
        ' SourceType index 0 always means "All". Other indexes combine with Source into the same
        ' codes the filter query uses; for example, Import with SourceType 2 gives "IBS". Local
        ' with index 3 matches no branch and leaves the column DBNull.
        If ComboBoxSourceType.SelectedIndex = 0 Then
            dr("SourceType") = "All"
        ElseIf ComboBoxSource.SelectedIndex = 0 AndAlso ComboBoxSourceType.SelectedIndex = 1 Then
            dr("SourceType") = "LS"
        ElseIf ComboBoxSource.SelectedIndex = 0 AndAlso ComboBoxSourceType.SelectedIndex = 2 Then
            dr("SourceType") = "LFS"
        ElseIf ComboBoxSource.SelectedIndex <> 0 AndAlso ComboBoxSourceType.SelectedIndex = 1 Then
            dr("SourceType") = "IS"
        ElseIf ComboBoxSource.SelectedIndex <> 0 AndAlso ComboBoxSourceType.SelectedIndex = 2 Then
            dr("SourceType") = "IBS"
        ElseIf ComboBoxSource.SelectedIndex <> 0 AndAlso ComboBoxSourceType.SelectedIndex = 3 Then
            dr("SourceType") = "IFS"
        End If

        dr("LCTerms") = Trim(TextBoxLCTerms.Text)
        dr("PaymentTerms") = Trim(TextBoxPaymentTerms.Text)
        dr("PaymentMode") = Trim(ComboBoxPayMode.Text)
        dr("Bank_Id") = Val(TextBoxBank.Tag)
        dr("TotalAmount") = Val(TextBoxTotalAmount.Text)
        dr("Terms_Template_Id") = Val(TextBoxTemplate.Tag)
        ' Approval fields start blank, with today's date and user 0, and PoClose is blank.
        dr("Approved") = ""
        dr("ApprovedDate") = DtToYMD(Today)
        dr("Approved_User_Id") = 0
        dr("PoClose") = ""
        ' Both the created and the modified fields get the current user and today's date on every
        ' save, edits included.
        dr("Created_By") = Trim(gblUserName)
        dr("Created_Date") = DtToYMD(Today)
        dr("Modified_By") = Trim(gblUserName)
        dr("Modified_Date") = DtToYMD(Today)
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)


        dt = New DataTable("tblTrimPurchaseDtl")
        With dt
            .Columns.Add("Trim_Po_Id", Type.GetType("System.Int64"))
            .Columns.Add("Trim_PoDetail_Id", Type.GetType("System.Int64"))
            .Columns.Add("Spno", Type.GetType("System.Int64"))
            .Columns.Add("TrimId", Type.GetType("System.Int64"))
            .Columns.Add("PoQty", Type.GetType("System.Double"))
            .Columns.Add("Rate", Type.GetType("System.Double"))
            .Columns.Add("Qty_UOM_Id", Type.GetType("System.Int64"))
            .Columns.Add("Rate_UOM_Id", Type.GetType("System.Int64"))
            .Columns.Add("Amount", Type.GetType("System.Double"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("Received_Qty_Upd", Type.GetType("System.Double"))
            .Columns.Add("Qc_Qty_Upd", Type.GetType("System.Double"))
            .Columns.Add("Return_Qty_Upd", Type.GetType("System.Double"))
        End With

        For i = 1 To GridTrimDetails.MaxRows
            GridTrimDetails.Row = i
            GridTrimDetails.Col = 1
            ' The same tick rule as the template grid applies: only rows with 1 in column 1 are
            ' sent.
            If Val(GridTrimDetails.Text) = 1 Then
                dr = dt.NewRow
                With GridTrimDetails
                    dr("Trim_Po_Id") = Val(TextBoxPONo.Tag)
                    dr("Trim_PoDetail_Id") = 0
                    .Col = 1
                    ' Column 1 holds the tick in its text and the spec serial in its CellTag.
                    ' Column 2's CellTag holds the trim id.
                    dr("Spno") = Val(.CellTag)
                    .Col = 2
                    dr("TrimId") = Val(.CellTag)
                    .Col = COLPOQTY
                    dr("PoQty") = Val(.Text)
                    .Col = COLRATE
                    ' Format rounds to three decimals as a string, which the Double column
                    ' converts back. For example, 2.34567 becomes "2.346" and is stored as 2.346.
                    dr("Rate") = Format(Val(.Text), "#0.000")
                    .Col = COLUOM
                    dr("Qty_UOM_Id") = Val(.CellTag)
                    .Col = COLRATEUOM
                    dr("Rate_UOM_Id") = Val(.CellTag)
                    .Col = COLAMOUNT
                    dr("Amount") = Format(Val(.Text), "#0.000")
                    .Col = 16
                    dr("Remarks") = Trim(.Text)
                    ' Received, QC and return quantities always start at 0.
                    dr("Received_Qty_Upd") = 0
                    dr("Qc_Qty_Upd") = 0
                    dr("Return_Qty_Upd") = 0
                    dt.Rows.Add(dr)
                End With
            End If
        Next
        ds.Tables.Add(dt)

        dt = New DataTable("tblDeliveryAddress")
        With dt
            .Columns.Add("Delivery_Address_Id", Type.GetType("System.Int64"))
            .Columns.Add("Trim_Po_Id", Type.GetType("System.Int64"))
            .Columns.Add("Delivery_Address1", Type.GetType("System.String"))
            .Columns.Add("Delivery_Address2", Type.GetType("System.String"))
            .Columns.Add("Delivery_Address3", Type.GetType("System.String"))
            .Columns.Add("Delivery_Address4", Type.GetType("System.String"))
            .Columns.Add("Bill_Address1", Type.GetType("System.String"))
            .Columns.Add("Bill_Address2", Type.GetType("System.String"))
            .Columns.Add("Bill_Address3", Type.GetType("System.String"))
            .Columns.Add("Bill_Address4", Type.GetType("System.String"))
            .Columns.Add("FinFabric_Po_Id", Type.GetType("System.Int64"))
            .Columns.Add("Yarn_Po_Id", Type.GetType("System.Int64"))
        End With


        ' Exactly one address row is sent. The address id and the fabric and yarn PO links are all
        ' 0.
        dr = dt.NewRow
        dr("Delivery_Address_Id") = 0
        dr("Trim_Po_Id") = Val(TextBoxPONo.Tag)
        dr("Delivery_Address1") = Trim(TextBoxDeliveryAddress1.Text)
        dr("Delivery_Address2") = Trim(TextBoxDeliveryAddress2.Text)
        dr("Delivery_Address3") = Trim(TextBoxDeliveryAddress3.Text)
        dr("Delivery_Address4") = Trim(TextBoxDeliveryAddress4.Text)
        dr("Bill_Address1") = Trim(TextBoxBillAddress1.Text)
        dr("Bill_Address2") = Trim(TextBoxBillAddress2.Text)
        dr("Bill_Address3") = Trim(TextBoxBillAddress3.Text)
        dr("Bill_Address4") = Trim(TextBoxBillAddress4.Text)
        dr("FinFabric_Po_Id") = 0
        dr("Yarn_Po_Id") = 0
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)
        objwoven.Dispose()
        objwoven = New Target.WovenServ.WovenService
        ' errMsg holds a generic failure text unless the service throws, in which case the
        ' exception message replaces it.
        errMsg = "Record Not Saved."
        Try
            ' If the call throws, errDesc stays Nothing. Trim of Nothing gives an empty string, so
            ' the failure branch below runs.
            errDesc = objwoven.Trims_HeaderAndDetail_Save(ds, OpType)
        Catch ex
            errMsg = ex.Message
        End Try
        Me.Cursor = Cursors.Default
        ' Any non-blank reply counts as success. For a new or edited PO the reply is read with Val
        ' as the PO id; for example, a reply of "125" reads Trim_Pono for id 125 and puts both the
        ' number and the id back on TextBoxPONo.
        If Trim(errDesc) <> "" Then
            If OpType <> "Delete" Then
                Dim dsDisp As DataSet
                objwoven.Dispose()
                objwoven = New Target.WovenServ.WovenService
                dsDisp = New DataSet
                dsDisp = ExecuteQuery(" Select Trim_Pono  from tblTrimPurchaseHdr Where Trim_Po_Id= " & Val(errDesc))
                If dsDisp Is Nothing = False Then
                    ' Rows(0) is read whenever a table exists, so the query must return the header
                    ' row for that id.
                    If dsDisp.Tables.Count > 0 Then
                        TextBoxPONo.Text = dsDisp.Tables(0).Rows(0).Item(0)
                        TextBoxPONo.Tag = Val(errDesc)
                    End If
                End If
            End If
            If OpType = "New" Then
                MsgBox(CommonMessages.MsgRecordSaved, MsgBoxStyle.Information, Me.Text)
            ElseIf OpType = "Edit" Then
                MsgBox(CommonMessages.MsgRecordUpdated, MsgBoxStyle.Information, Me.Text)
            ElseIf OpType = "Delete" Then
                MsgBox(CommonMessages.MsgRecordDeleted, MsgBoxStyle.Information, Me.Text)
            End If
            ' Printing is offered only after a new or edited PO, and it runs before Init.
            If OpType <> "Delete" Then
                If MsgBox("Do U Want To Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    Print()
                End If

            End If
            ' Init runs only on success. After a failure the form keeps everything that was
            ' entered.
            Init()
        Else
            MsgBox(errMsg, MsgBoxStyle.Critical, Me.Text)
            objwoven.Dispose()
            Exit Sub
        End If
        objwoven.Dispose()
    End Sub

    Private Sub ButtonApplyFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApplyFilter.Click
        ApplyFilterTOGrid()
    End Sub
    ''' <summary>
    ''' Builds a WHERE clause from the filter controls and lists the matching IPO numbers in
    ''' GridMultipleOrder. It then fills each row's order numbers from tblOrderdtl. Any exception is
    ''' shown as an information message.
    ''' </summary>
    Private Sub ApplyFilterTOGrid()

        Dim ws As New Target.WovenServ.WovenService
        Dim ds, ds1 As DataSet
        ds = New DataSet
        ds1 = New DataSet
        Dim strSQL, strcondition, strsql1 As String
        Dim xml As XmlDocument
        xml = New XmlDocument
        strcondition = ""
        strSQL = ""
        strsql1 = ""
        Try


            ' For regular POs, only specs with quantity still to order are listed, that is, where
            ' Estimate minus Ordered is above 0.
            If RatioButtonRegular.Checked Then
                strcondition = strcondition + " and S.Estimate-S.Ordered>0 "

            End If

            ' The company and buyer filters apply only when their Tag parses to a number above 0.
            If Val(TextBoxCompany.Tag) > 0 Then
                strcondition = strcondition + " and H.CompanyId =" & Val(TextBoxCompany.Tag)

            End If

            If Val(TextBoxBuyer.Tag) > 0 Then
                strcondition = strcondition + " and H.BuyerId =" & Val(TextBoxBuyer.Tag)

            End If
            If Trim(TextBoxItem.Text) <> "" Then
                ' Single quotes are doubled so the text stays one SQL literal. For example, men's
                ' becomes 'men''s'.
                strcondition = strcondition + " and T.ItemDesc ='" & Replace(Trim(TextBoxItem.Text), "'", "''") & "'"

            End If
            ' Index 1 limits the list to type T and index 2 to type P. Any other index adds no
            ' type filter.
            If ComboBoxShow.SelectedIndex = 1 Then
                strcondition = strcondition + " and T.ItemType='T' "

            ElseIf ComboBoxShow.SelectedIndex = 2 Then
                strcondition = strcondition + " and T.ItemType='P' "

            End If
            ' Specs supplied by the buyer are always excluded.
            strcondition = strcondition + " and S.SuppliedBy Not in('Buyer')"

            ' These are the same source codes that Save writes to SourceType. SourceType index 0
            ' takes the whole local set or the whole import set.
            If ComboBoxSource.SelectedIndex = 0 Then
                If ComboBoxSourceType.SelectedIndex = 0 Then
                    strcondition = strcondition + " and S.Source in('LS','LFS')"
                ElseIf ComboBoxSourceType.SelectedIndex = 1 Then
                    strcondition = strcondition + " and S.Source='LS' "
                ElseIf ComboBoxSourceType.SelectedIndex = 2 Then
                    strcondition = strcondition + " and S.Source='LFS' "
                End If
            Else

                If ComboBoxSourceType.SelectedIndex = 0 Then
                    strcondition = strcondition + " and S.Source in('IS','IBS','IFS')"
                ElseIf ComboBoxSourceType.SelectedIndex = 1 Then
                    strcondition = strcondition + " and S.Source='IS' "
                ElseIf ComboBoxSourceType.SelectedIndex = 2 Then
                    strcondition = strcondition + " and S.Source='IBS' "
                ElseIf ComboBoxSourceType.SelectedIndex = 3 Then
                    strcondition = strcondition + " and S.Source='IFS' "
                End If

            End If


            ' Distinct leaves one row per IPO and style, with the newest IPO numbers first. JWPNo
            ' and OrderNo are empty placeholders; OrderNo is filled below, JWPNo is not.
            strSQL = " Select Distinct H.Ipono,H.StyleNo as Style,'' as JWPNo,'' as OrderNo " _
             + " from tblTrimSpec as S,tblOrderHdr as H,tblTrimMst as T " _
             + " Where S.Ipono=H.Ipono and S.TrimId=T.Trimid  " + strcondition + "  Order By H.Ipono Desc"

            ' The service result is turned into a DataSet through its XML text by cnvtToDs.
            xml.LoadXml(ws.ExecuteQuery(strSQL).OuterXml)
            ds = cnvtToDs(xml)

            ' When no table comes back, the grid is emptied and the routine stops before the order
            ' query runs.
            If ds.Tables.Count = 0 Then

                GridMultipleOrder.MaxRows = 0
                MsgBox("Record Not Found.", MsgBoxStyle.Information, Me.Text)

                Exit Sub
            End If

            ' All order detail rows are read once and matched in memory for each IPO, rather than
            ' queried once per IPO.
            strsql1 = " select OrderNO,ipono from tblOrderdtl"
            xml.LoadXml(ws.ExecuteQuery(strsql1).OuterXml)
            ds1 = cnvtToDs(xml)
            Dim irowCount, j, disp As Integer
            Dim strOrderNo As String
            Dim drr() As DataRow
            strOrderNo = ""

            For irowCount = 0 To ds.Tables(0).Rows.Count - 1
                strOrderNo = ""
                ' DataTable.Select filters the cached rows by IPO, with the value quoted as a
                ' string in the filter expression.
                drr = ds1.Tables(0).Select("ipono='" & ds.Tables(0).Rows(irowCount).Item("ipono") & "'")
                If drr.Length <> 0 Then
                    For j = 0 To drr.Length - 1
                        strOrderNo += drr(j).Item("orderNo") + ","

                    Next
                    ' Left drops the trailing comma, so "A1,A2," becomes "A1,A2". An IPO with no
                    ' order rows keeps its empty OrderNo.
                    strOrderNo = Microsoft.VisualBasic.Left(strOrderNo, strOrderNo.Length - 1)
                    ds.Tables(0).Rows(irowCount).Item("orderNo") = strOrderNo
                End If
            Next


            ' AcceptChanges marks the edited OrderNo values as unchanged.
            ds.AcceptChanges()

            ' The grid is sized to the result count before any cell is filled.
            GridMultipleOrder.MaxRows = ds.Tables(0).Rows.Count
            For disp = 0 To ds.Tables(0).Rows.Count - 1
                With GridMultipleOrder
                    GridMultipleOrder.Sheet = 1
                    GridMultipleOrder.ActiveSheet = 1
                    .Row = disp + 1
                    ' Column 1 is the tick box, and every row starts unticked; IPoNoValidate later
                    ' looks for 1 there. Column 2 holds the IPO number both as text and as
                    ' CellTag.
                    .Col = 1 : .Text = 0
                    .Col = 2 : .Text = Val(ds.Tables(0).Rows(disp).Item("Ipono"))
                    .CellTag = Val(ds.Tables(0).Rows(disp).Item("Ipono"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .Col = 3 : .Text = Trim(ds.Tables(0).Rows(disp).Item("Style"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    ' JWPNo is always empty, so Val shows 0.
                    .Col = 4 : .Text = Val(ds.Tables(0).Rows(disp).Item("JWPNo"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .Col = 5 : .Text = Trim(ds.Tables(0).Rows(disp).Item("OrderNo"))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                End With


            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        End Try


    End Sub

    Private Sub ButtonGetOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGetOrders.Click

        Try
            ' Orders are fetched only after at least one IPO row is ticked. An exception from
            ' either step is shown as a message.
            If IPoNoValidate() = False Then Exit Sub
            GetOrderAgainstofIPONO()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when at least one row of GridMultipleOrder has 1 in column 1. With no row
    ''' ticked, it says so, moves focus to the first cell and returns False. An exception also gives
    ''' False.
    ''' </summary>
    Private Function IPoNoValidate() As Boolean
        Dim result As Boolean = False
        Dim iRowCount As Integer
        Dim grd As AxFPUSpreadADO.AxfpSpread
        Dim blnchoosed As Boolean = False

        Try
            grd = GridMultipleOrder
            GridMultipleOrder.Sheet = 1
            GridMultipleOrder.ActiveSheet = 1
            For iRowCount = 1 To grd.MaxRows
                GridMultipleOrder.Sheet = 1
                GridMultipleOrder.ActiveSheet = 1
                grd.Row = iRowCount
                ' The scan covers every row, even after a ticked row has been found.
                grd.Col = 1 : If Val(grd.Text) = 1 Then
                    blnchoosed = True
                End If
            Next
            If blnchoosed = False Then
                MsgBox("Select atleast one IPO No.", MsgBoxStyle.Information, Me.Text)
                grd.SetActiveCell(1, 1)
                grd.Focus()
                ' Exit Function here skips the final Return and gives the function's default
                ' value, False, which matches result.
                Exit Function
            End If
            grd = Nothing
            result = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)


        End Try
        Return result
    End Function

End Class
