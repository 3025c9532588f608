' Saves and loads supplier PI records for this form through the WovenService web service. Save
' runs CalculateAmount and ValidToSave, then packs the header controls into a one-row header table
' and each SpreadDetail grid row into a detail table, and sends both as XML. The reply is either
' the saved PIID or a message ending in "~". RetriveHelp is reached from the PI number label or
' from F2/Enter in the PI number box; it opens a search, fills the header from the chosen record
' and calls RetrivePIDetails to refill the grid. Save reads the same grid columns that
' RetrivePIDetails writes, with the adjusted rate and amount kept in the cell tags of columns 8
' and 9.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Xml
Imports Target.WovenServ

Partial Public Class FormSupplierPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid column index of the remarks cell. Save and RetrivePIDetails refer to it as colRemarks,
    ''' which is this same constant because Visual Basic names ignore case.
    ''' </summary>
    Private Const COLREMARKS As Integer = 10

    '************************************************************************************
    'Procedure : Save
    'Purpose   : To Save or edit the data
    'Arguments  :
    'Return     : 
    'Date      : 21/09/2006()
    '************************************************************************************
    Private Sub Save()
        ' CalculateAmount runs before ValidToSave and before any field is read, so whatever it
        ' updates is what gets validated and sent.
        CalculateAmount()

        ' Validation shows its own message and moves the focus, so a failing check ends the save
        ' with nothing sent.
        If ValidToSave() = False Then Exit Sub

        Dim DtDetail As New DataTable
        Dim dtHead As New DataTable
        Dim dr As DataRow
        Dim drHead As DataRow
        Dim i As Integer
        Dim ds As DataSet
        Dim strSql As String = ""
        Dim Rs As String
        Dim ob As WovenService
        Dim Rs1 As String

        Try
            ' Column names and types define the single-row header table that becomes the first
            ' table of the DataSet passed to GetXMLDoc.
            With dtHead
                .Columns.Add("PIID", Type.GetType("System.Int64"))
                .Columns.Add("PINO", Type.GetType("System.Int64"))
                .Columns.Add("PIDate", Type.GetType("System.String"))
                .Columns.Add("CompanyID", Type.GetType("System.Int64"))
                .Columns.Add("SupplierID", Type.GetType("System.Int64"))
                .Columns.Add("Currency", Type.GetType("System.String"))
                .Columns.Add("DeliveryDate", Type.GetType("System.String"))
                .Columns.Add("DueDate", Type.GetType("System.String"))
                .Columns.Add("ETDDate", Type.GetType("System.String"))
                .Columns.Add("PaymentTerms", Type.GetType("System.String"))
                .Columns.Add("Remarks", Type.GetType("System.String"))
                .Columns.Add("FactoryId", Type.GetType("System.Int64"))
                .Columns.Add("BuyerId", Type.GetType("System.Int64"))
                .Columns.Add("TotalAmount", Type.GetType("System.Double"))
                .Columns.Add("TotalAdjustAmount", Type.GetType("System.Double"))
                .Columns.Add("TotalPOQty", Type.GetType("System.Double"))
                .Columns.Add("SupplierPINO", Type.GetType("System.String"))
                .Columns.Add("SupplierPIDate", Type.GetType("System.String"))
                .Columns.Add("CreatedBy", Type.GetType("System.Int64"))
                .Columns.Add("CreatedDate", Type.GetType("System.String"))
                .Columns.Add("ModifiedBy", Type.GetType("System.Int64"))
                .Columns.Add("ModifiedDate", Type.GetType("System.String"))
                .Columns.Add("RatePerPcs", Type.GetType("System.Double"))
                .Columns.Add("ConvertRate", Type.GetType("System.Double"))
                .Columns.Add("TotalRate", Type.GetType("System.Double"))
                .Columns.Add("BillAmount", Type.GetType("System.Double"))
                .Columns.Add("Optype", Type.GetType("System.String"))
            End With

            drHead = dtHead.NewRow()
            ' Val turns a missing or non-numeric tag into 0, so a PI without a stored id is sent
            ' with PIID 0. The same id is copied into every detail row below.
            drHead("PIID") = Val(TextBoxPINo.Tag)
            drHead("PINO") = Val(TextBoxPINo.Text)
            drHead("PIDate") = DtToYMD(DtpPIDate.Value)
            drHead("CompanyID") = Val(gblCompId)
            drHead("SupplierID") = Val(TextBoxSupplier.Tag)
            drHead("BuyerId") = Val(TextBoxBuyer.Tag)
            drHead("Currency") = CmbCurrency.Text
            drHead("DeliveryDate") = DtToYMD(DtpDeliveryDate.Value)
            drHead("DueDate") = DtToYMD(DtpDueDate.Value)
            drHead("ETDDate") = DtToYMD(DtpDueDate.Value)
            drHead("PaymentTerms") = Trim(TextBoxPaymentTerms.Text)
            drHead("Remarks") = Trim(TextBoxRemarks.Text)
            drHead("FactoryId") = Val(TextBoxSupplyTo.Tag)
            drHead("TotalAmount") = Convert.ToDouble(TextBoxTotalAmount.Text)
            drHead("TotalAdjustAmount") = Convert.ToDouble(TextBoxTotalAmount.Tag)
            drHead("TotalPOQty") = Convert.ToDouble(TxtTotalPOQty.Text)
            drHead("SupplierPINO") = TextBoxSupplierPINo.Text
            drHead("SupplierPIDate") = DtToYMD(DTPSupPIDate.Value)
            ' The created and modified fields both get the current user and today's date. OpType
            ' is sent with the header and again with each detail row.
            drHead("CreatedBy") = Val(gblUserId)
            drHead("CreatedDate") = DtToYMD(Today)
            drHead("ModifiedBy") = Val(gblUserId)
            drHead("ModifiedDate") = DtToYMD(Today)
            ' Bill amount is read with Val, so text such as "12abc" gives 12 rather than an error.
            drHead("BillAmount") = Val(TextBoxBillAmount.Text)
            drHead("RatePerPcs") = Convert.ToDouble(TextBoxRatePerPcs.Text)
            drHead("ConvertRate") = Convert.ToDouble(TextBoxConvertRate.Text)
            drHead("TotalRate") = Convert.ToDouble(TextBoxTotalRate.Text)
            drHead("Optype") = OpType
            dtHead.Rows.Add(drHead)


            With DtDetail
                .Columns.Add("PIID", Type.GetType("System.Int64"))
                .Columns.Add("ProductId", Type.GetType("System.Int64"))
                .Columns.Add("IpoNO", Type.GetType("System.Int64"))
                .Columns.Add("OrderId", Type.GetType("System.Int64"))
                .Columns.Add("OrderNo", Type.GetType("System.String"))
                .Columns.Add("OrderDate", Type.GetType("System.String"))
                .Columns.Add("OrderQty", Type.GetType("System.Double"))
                .Columns.Add("POQty", Type.GetType("System.Double"))
                .Columns.Add("RatePerPcs", Type.GetType("System.Double"))
                .Columns.Add("Amount", Type.GetType("System.Double"))
                .Columns.Add("AdjustRate", Type.GetType("System.Double"))
                .Columns.Add("AdjustAmount", Type.GetType("System.Double"))
                .Columns.Add("Remarks", Type.GetType("System.String"))
                .Columns.Add("Optype", Type.GetType("System.String"))
            End With

            ' Each grid row from 1 to MaxRows becomes one detail row. Each value is read by
            ' setting Row and Col first and then reading Text or CellTag of that cell. Column 3 is
            ' not read here.
            With SpreadDetail
                For i = 1 To .MaxRows
                    dr = DtDetail.NewRow()
                    dr("PIID") = Val(TextBoxPINo.Tag)
                    .Row = i
                    .Col = 1
                    ' The product id is kept in the tag of column 1, while the cell text shows the
                    ' item description written by RetrivePIDetails.
                    dr("ProductId") = Val(.CellTag)
                    .Row = i
                    .Col = 2
                    dr("IpoNO") = Val(.Text)
                    .Row = i
                    .Col = 4
                    dr("OrderNo") = Trim(.Text)
                    ' Column 4 holds the order number as text and the order id in its tag.
                    dr("OrderId") = Val(.CellTag)
                    .Row = i
                    .Col = 5
                    ' CDate raises an exception if the date cell is empty or not a date, and the
                    ' save ends through the outer Catch.
                    dr("OrderDate") = DtToYMD(CDate(.Text))
                    .Row = i
                    .Col = 6
                    dr("OrderQty") = Convert.ToDouble(.Text)
                    .Row = i
                    .Col = 7
                    dr("POQty") = Convert.ToDouble(.Text)
                    .Row = i
                    .Col = 8
                    dr("RatePerPcs") = Convert.ToDouble(.Text)
                    ' A positive tag on the rate cell is an adjusted rate and takes priority over
                    ' the shown rate; otherwise the shown rate is reused. For example, text 2.50
                    ' with tag 0 gives AdjustRate 2.5, and the same text with tag 2.3 gives 2.3.
                    If Val(.CellTag) > 0 Then
                        dr("AdjustRate") = Convert.ToDouble(.CellTag)
                    Else
                        dr("AdjustRate") = Convert.ToDouble(.Text)
                    End If
                    .Row = i
                    .Col = 9
                    dr("Amount") = Convert.ToDouble(.Text)

                    ' Column 9 follows the same rule: a positive tag is the adjusted amount,
                    ' otherwise the shown amount is used. A loaded row with no adjustment
                    ' therefore sends equal Amount and AdjustAmount.
                    If Val(.CellTag) > 0 Then
                        dr("AdjustAmount") = Convert.ToDouble(.CellTag)
                    Else
                        dr("AdjustAmount") = Convert.ToDouble(.Text)
                    End If

                    .Row = i
                    .Col = colRemarks
                    dr("Remarks") = Trim(.Text())
                    dr("Optype") = OpType

                    DtDetail.Rows.Add(dr)
                Next
            End With

            ' The header table is added before the detail table, so the header is table 0 and the
            ' details are table 1 in the DataSet.
            ds = New DataSet
            ds.Tables.Add(dtHead)
            ds.Tables.Add(DtDetail)
            ob = New WovenService()
            ' Service failures are caught here so the WovenService reference is released and the
            ' save stops after the message is shown.
            Try
                Rs1 = ob.SupplierPISave(GetXMLDoc(ds))
                ob = Nothing
            Catch ex As Exception
                ob = Nothing
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            ' A reply ending in "~" is an error text; any other reply is taken as the saved PIID
            ' and converted to Integer for GetPINO. For example, "57" loads the PI number for PIID
            ' 57, and "abc~" shows "abc".
            If Microsoft.VisualBasic.Right(Rs1, 1) <> "~" Then
                GetPINO(Rs1)
            Else
                ' Left with the trimmed length minus one drops the trailing "~" before the text is
                ' shown.
                MsgBox(Microsoft.VisualBasic.Left(Rs1, Len(Trim(Rs1)) - 1))
                Exit Sub
            End If
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            ' Init is reached only after a successful reply, because every failure path exits
            ' before it.
            Init()
            Exit Sub

        Catch Excep As Exception
            MessageBox.Show(Excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
    End Sub

    '************************************************************************************
    'Procedure : ValidTosave
    'Purpose   : To find out the validity of the input
    'Arguments  :
    'Return     :
    'Date      : 21/09/2006()
    '************************************************************************************
    Private Function ValidToSave() As Boolean
        ' The result starts as False and becomes True only after every check passes. The ElseIf
        ' chain stops at the first failing check, shows its message and focuses that control if it
        ' is enabled.
        ValidToSave = False
        ' TextBoxSupplier_KeyUp clears this tag when the box is emptied, so deleting the supplier
        ' name makes this check fail.
        If Val(TextBoxSupplier.Tag) = 0 Then
            MsgBox("Please Select the Supplier", MsgBoxStyle.Critical, Me.Text)
            If TextBoxSupplier.Enabled = True Then TextBoxSupplier.Focus()

        ElseIf Trim(TextBoxSupplierPINo.Text) = "" Then
            MsgBox("Please Enter the Supplier PI No", MsgBoxStyle.Critical, Me.Text)
            If TextBoxSupplierPINo.Enabled = True Then TextBoxSupplierPINo.Focus()

        ElseIf Trim(TextBoxBillAmount.Text) = "" Then
            MsgBox("Please Enter the Bill Amount", MsgBoxStyle.Critical, Me.Text)
            If TextBoxBillAmount.Enabled = True Then TextBoxBillAmount.Focus()

        ElseIf Trim(TextBoxRatePerPcs.Text) = "" Then
            MsgBox("Please Enter the Rate Per Pcs", MsgBoxStyle.Critical, Me.Text)
            If TextBoxRatePerPcs.Enabled = True Then TextBoxRatePerPcs.Focus()

        ElseIf Trim(TextBoxConvertRate.Text) = "" Then
            MsgBox("Please Enter the Convert Rate", MsgBoxStyle.Critical, Me.Text)
            If TextBoxConvertRate.Enabled = True Then TextBoxConvertRate.Focus()

        ElseIf Trim(TextBoxTotalRate.Text) = "" Then
            MsgBox("Please Enter the Rate", MsgBoxStyle.Critical, Me.Text)
            If TextBoxTotalRate.Enabled = True Then TextBoxTotalRate.Focus()

        ElseIf Val(SpreadDetail.MaxRows) = 0 Then
            MsgBox("Please Enter Atleast One Row", MsgBoxStyle.Critical, Me.Text)
            If SpreadDetail.Enabled = True Then SpreadDetail.Focus()

        ElseIf Val(SpreadDetail.MaxRows) > 0 Then
            ' Every grid row must have a nonzero rate in column 8. The first row that fails gets
            ' the active cell and ends the function with False.
            Dim i As Integer
            With SpreadDetail
                For i = 1 To .MaxRows
                    .Row = i
                    .Col = 8
                    ' Val reads blank or non-numeric text as 0, so those rows fail as well.
                    If Val(.Text) = 0 Then
                        MsgBox("Please Enter the Rate", MsgBoxStyle.Critical, Me.Text)
                        If SpreadDetail.Enabled = True Then SpreadDetail.Focus()
                        .SetActiveCell(8, i)
                        Exit Function
                    End If
                Next

            End With
            ValidToSave = True

        Else
            ValidToSave = True

        End If
    End Function

    '************************************************************************************
    'Procedure : RetriveHelp
    'Purpose   : To supply the suitable help
    'Arguments  :
    'Return     :
    'Date      : 21/09/2006()
    '************************************************************************************
    Private Sub RetriveHelp()
        ' Lookup works only when the form is not in New or Edit mode, so an entry in progress is
        ' not replaced by a retrieved record.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim ConStr As String
        Dim ClsOb As New clsGblSearch()
        Dim SRet As New clsGblSearch.SupplierPIType

        ' Each filter fragment starts with " and ". A chosen supplier narrows the search, and the
        ' company id is always added.
        If Val(TextBoxSupplier.Tag) > 0 Then
            ConStr = ConStr & " and SPI.SupplierID=" & Val(TextBoxSupplier.Tag)
        End If

        ConStr = ConStr & " and SPI.CompanyID =" & Val(gblCompId)
        ' The search receives the filter, the window title and the current PI number text. The
        ' fields below are copied only when SRet.Ret is True.
        SRet = ClsOb.SupplierPIHelp(ConStr, "Supplier PI", Trim(TextBoxPINo.Text))

        If SRet.Ret = True Then

            TextBoxPINo.Text = Val(SRet.PINO)
            TextBoxPINo.Tag = Val(SRet.PIID)
            DtpPIDate.Value = Trim(SRet.PIDate)
            TextBoxSupplier.Text = Trim(SRet.SupplierName)
            TextBoxSupplier.Tag = Val(SRet.SupplierID)
            CmbCurrency.Text = Trim(SRet.Currency)
            TextBoxPaymentTerms.Text = Trim(SRet.PaymentTerms)
            TextBoxRemarks.Text = Trim(SRet.Remarks)
            DtpDeliveryDate.Value = Trim(SRet.DeliveryDate)
            DtpDueDate.Value = Trim(SRet.DueDate)
            TextBoxSupplyTo.Tag = Val(SRet.FactoryId)
            ' Money and rate fields are shown with four decimals, so 12.5 becomes "12.5000".
            ' ConvertRate keeps default formatting.
            TextBoxTotalAmount.Text = Convert.ToDouble(SRet.TotalAmount).ToString("F4")
            TxtTotalPOQty.Text = Val(SRet.TotalPOQty).ToString
            TextBoxSupplierPINo.Text = Trim(SRet.SupplierPINo)
            DTPSupPIDate.Value = Trim(SRet.SupplierPIDate)
            TextBoxRatePerPcs.Text = (Convert.ToDouble(SRet.RatePerPcs)).ToString("F4")
            TextBoxConvertRate.Text = (Convert.ToDouble(SRet.ConvertRate)).ToString()
            TextBoxTotalRate.Text = (Convert.ToDouble(SRet.TotalRate)).ToString("F4")
            TextBoxBillAmount.Text = (Convert.ToDouble(SRet.BillAmount)).ToString("F4")
            TextBoxBuyer.Text = Trim(SRet.buyer)
            TextBoxBuyer.Tag = Val(SRet.buyerId)

            ' TextBoxPINo.Tag is set to the chosen PIID above, before the grid is filled, and
            ' RetrivePIDetails reads that tag.
            RetrivePIDetails(Val(SRet.PIID))
            ' The toolbar switches to its edit/delete state, and the button at index 9 is hidden.
            ToolbarWhenEditOrDelete(tbrGeneral)
            tbrGeneral.Buttons(9).Visible = False
        End If
    End Sub

    '************************************************************************************
    'Procedure : RetrivePIDetails
    'Purpose   : To retrieve the details of the selected PI
    'Arguments  : PIId
    'Return     :
    'Date      : 21/09/2006()
    '************************************************************************************
    Private Sub RetrivePIDetails(ByVal PIId As Integer)

        Dim DsDetail As New DataSet
        Dim ob As WovenService = New WovenService()
        Dim strName, strxml As String
        Dim xmlDoc As XmlDataDocument = New XmlDataDocument

        ' This is a single-parameter array for the stored procedure. Its @PIID value is read from
        ' TextBoxPINo.Tag, which RetriveHelp sets to the same PIID before calling here.
        Dim arrPara(0) As SqlParameter
        Dim Param As SqlParameter

        Param = New SqlParameter
        Param.ParameterName = "@PIID"
        Param.DbType = WovenServ.DbType.Int32
        Param.Value = Val(TextBoxPINo.Tag)
        arrPara(0) = Param
        DsDetail = ob.ReturnDatasetFromProcedure("USPRetriveSupplierPI", arrPara)

        ' An empty result returns before the grid is touched, so any rows already there stay as
        ' they were.
        If (DsDetail.Tables.Count = 0) Then
            Exit Sub
        Else
            If (DsDetail.Tables(0).Rows.Count = 0) Then Exit Sub
        End If

        With SpreadDetail
            ' MaxRows is set to the record count; the grid is 1-based and the table is 0-based, so
            ' grid row i+1 holds data row i.
            .MaxRows = DsDetail.Tables(0).Rows.Count
            Dim i As Integer
            For i = 0 To DsDetail.Tables(0).Rows.Count - 1
                .Row = i + 1
                .Col = 1
                .Text = Trim(DsDetail.Tables(0).Rows(i)("ItemDesc"))
                .CellTag = Val(DsDetail.Tables(0).Rows(i)("ProductId"))
                .Col = 2
                .Text = Trim(DsDetail.Tables(0).Rows(i)("IPONo"))
                .CellTag = Val(DsDetail.Tables(0).Rows(i)("IPONo"))
                .Col = 2
                .Text = Trim(DsDetail.Tables(0).Rows(i)("IPONo"))
                .CellTag = Val(DsDetail.Tables(0).Rows(i)("IPONo"))
                .Col = 3
                ' Column 3 shows the style and article number joined by "/". Save does not read
                ' this column back.
                .Text = Trim(DsDetail.Tables(0).Rows(i)("Style")) + "/" + Trim(DsDetail.Tables(0).Rows(i)("ArtNo"))
                .Col = 4
                .Text = Trim(DsDetail.Tables(0).Rows(i)("OrderNo"))
                .CellTag = Val(DsDetail.Tables(0).Rows(i)("OrderId"))
                .Col = 5
                .Text = Trim(DsDetail.Tables(0).Rows(i)("OrderDt"))
                .Col = 6

                .Text = Val(DsDetail.Tables(0).Rows(i)("OrderQty"))
                .Col = 7
                .Text = Trim(DsDetail.Tables(0).Rows(i)("POQty"))
                .Col = 8
                .Text = Trim(DsDetail.Tables(0).Rows(i)("RatePerPcs"))
                ' The adjusted rate and amount go into the cell tags of columns 8 and 9, and Save
                ' uses them only when they are positive.
                .CellTag = Val(DsDetail.Tables(0).Rows(i)("AdjustRate"))
                .Col = 9
                .Text = Trim(DsDetail.Tables(0).Rows(i)("Amount"))
                .CellTag = Val(DsDetail.Tables(0).Rows(i)("AdjustAmount"))
                .Col = colRemarks
                .Text = Trim(DsDetail.Tables(0).Rows(i)("Remarks"))
            Next

        End With

    End Sub

    '************************************************************************************
    'Procedure : Event Handlers
    'Purpose   : To retrieve the help when user Press Key(return and F2) or click on the Label
    'Date      : 20/09/2006()
    '************************************************************************************
    Private Sub LabelPINO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPINO.Click
        RetriveHelp()
    End Sub
    Private Sub TextBoxPINo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxPINo.KeyDown
        ' Clicking the label, or pressing F2 or Enter in the PI number box, opens the same lookup.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then RetriveHelp()
    End Sub

    '***************************************************************************
    'Procedure : GetPINo
    'Purpose   : To get the PINo corresponding to the given Piid
    'Argument  : PiId
    'Return    : None
    'Date      : 21/09/2006
    '***************************************************************************
    Private Sub GetPINO(ByVal PIID As Integer)
        Dim ds As New DataSet

        ' The header is looked up by id; PIID is an Integer, so the query text holds only a
        ' number. If no row matches, the PI number box is left unchanged.
        ds = ExecuateQuery("select PIID,PINO from TblSupplierPIHeader where PIID=" & Val(PIID))
        If ds.Tables.Count <> 0 Then
            If ds.Tables(0).Rows.Count <> 0 Then
                With ds.Tables(0).Rows(0)
                    Me.TextBoxPINo.Text = ds.Tables(0).Rows(0)("PINO")
                    Me.TextBoxPINo.Tag = Val(ds.Tables(0).Rows(0)("PIID"))
                End With
            End If
        End If
    End Sub

    Private Sub TextBoxSupplyTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplyTo.KeyUp
        ' Whitespace-only text counts as empty, and both the box and its stored id are cleared, so
        ' emptying the box cannot leave an old factory id behind.
        If Trim(TextBoxSupplyTo.Text) = "" Then
            TextBoxSupplyTo.Text = ""
            TextBoxSupplyTo.Tag = ""
        End If
    End Sub

    Private Sub TextBoxSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyUp
        ' Clearing the supplier name also clears its id. ValidToSave then rejects the save, and
        ' RetriveHelp stops filtering by supplier.
        If Trim(TextBoxSupplier.Text) = "" Then
            TextBoxSupplier.Text = ""
            TextBoxSupplier.Tag = ""
        End If
    End Sub
End Class
