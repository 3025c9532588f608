''' <summary>
''' A form that lists fabric goods receipts (GRNs) received between two dates, filtered by whether
''' they are still open or already closed, and opens the selected receipt in SamFabricReceipt. The
''' user can narrow the list to one receipt by picking a challan through the shared search helper,
''' which stores that receipt's id in txtGRNNo.Tag. View builds one SQL condition string from the
''' dates, that id and the status radio button. It passes the string to the FabricGRNClosed
''' procedure and copies the returned rows into gridDetails, keeping each receipt id in its challan
''' cell for the double-click handler.
''' </summary>
Public Class GRNClose
    ''' <summary>
    ''' These are 1-based spreadsheet column indexes. View uses them to place each field, and the
    ''' double-click handler uses ColChallanRef to detect the challan column.
    ''' </summary>
    Const ColChallanRef As Integer = 1
    Const colReceivedDate As Integer = 2
    Const colGRNNo As Integer = 3
    Const colSupplier As Integer = 4
    Const colGatePass As Integer = 5
    Const colPreparedBy As Integer = 6
    Const colClosedOn As Integer = 7
    Const colClosedBy As Integer = 8
    Const colClosedstatus As Integer = 9


    Private Sub lblChallanRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChallanRef.Click

        ChallenHelp()

    End Sub

    Private Sub lblGDNNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGRNNo.Click

    End Sub
    Private Sub GRNHelp()

        Dim strcond As String

        If Val(txtCompany.Tag) <> 0 Then
            strcond = strcond & " And company_id = " & Val(txtCompany.Tag)
        End If

        Dim Obj As New clsGblSearch
        Dim mfrmdet As New clsGblSearch.FabricReceiptType
        mfrmdet = Obj.FabricReceiptHelp(Trim(txtGRNNo.Text), strcond, "GRNNO", "")
        If mfrmdet.Ret = True Then
            txtGRNNo.Text = Trim(mfrmdet.Grn_no)
            txtGRNNo.Tag = Val(mfrmdet.FabRecid)
            txtChellanRef.Text = Trim(mfrmdet.ChallanRef)
        End If
    End Sub
    ''' <summary>
    ''' The condition fragment begins with " And" so that it can be appended to the helper's own
    ''' filter. With company tag 3 it becomes " And company_id = 3". A confirmed pick fills the
    ''' challan and GRN boxes and stores the receipt id in txtGRNNo.Tag, which View later uses as a
    ''' filter.
    ''' </summary>
    Private Sub ChallenHelp()

        Dim strcond As String

        If Val(txtCompany.Tag) <> 0 Then
            strcond = strcond & " And company_id = " & Val(txtCompany.Tag)
        End If

        Dim Obj As New clsGblSearch
        Dim mfrmdet As New clsGblSearch.FabricReceiptType
        mfrmdet = Obj.FabricReceiptHelp(Trim(txtChellanRef.Text), strcond, True, "")
        If mfrmdet.Ret = True Then
            txtChellanRef.Text = mfrmdet.ChallanRef
            txtGRNNo.Text = mfrmdet.Grn_no
            txtGRNNo.Tag = mfrmdet.FabRecid
            ' This moves the start of View's date range to the chosen receipt's date.
            dtpFromDate.Value = Trim(mfrmdet.Grn_date)
        End If
    End Sub


    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        Clear()

    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click

        View()
    End Sub
    ''' <summary>
    ''' Emptying both tags matters, because Val("") is 0 and View then drops the receipt-id filter.
    ''' </summary>
    Private Sub Clear()

        txtChellanRef.Text = ""
        txtChellanRef.Tag = ""
        txtGRNNo.Text = ""
        txtGRNNo.Tag = ""
        dtpFromDate.Text = (CDate(gDate))
        dtpToDate.Text = (CDate(gDate))
        rbYet.Checked = True

        ' Dropping to zero rows discards the previous results, and 12 blank rows are then
        ' restored.
        gridDetails.MaxRows = 0
        gridDetails.MaxRows = 12

    End Sub
    Private Sub View()
        Try
            Dim mObj As New WovenServ.WovenService
            Dim mParam(0) As WovenServ.SqlParameter
            mParam(0) = New WovenServ.SqlParameter
            mParam(0).ParameterName = "@Strcond"
            mParam(0).DbType = WovenServ.DbType.String
            ' The whole filter travels as the single @Strcond parameter. Style 112 turns Grn_date
            ' into yyyymmdd text, so the between comparison works on eight-digit strings and
            ' ignores the time of day.
            Dim mstrcond As String = " and convert(varchar(10),Grn_date,112) between '" & DtToYMD(dtpFromDate.Text) & "' and '" & DtToYMD(dtpToDate.Text) & "'"
            ' This filter applies only when a receipt was picked; an empty or cleared tag gives 0.
            If Val(txtGRNNo.Tag) <> 0 Then
                mstrcond = mstrcond & " and fh.FabRecid= " & Val(txtGRNNo.Tag)
            End If
            ' "Yet to close" selects rows with Closed 'N'; the other option selects 'Y'.
            If rbYet.Checked = True Then
                mstrcond = mstrcond & " and Closed= 'N' "
            Else
                mstrcond = mstrcond & " and  Closed= 'Y' "
            End If
            mParam(0).Value = Trim(mstrcond)

            Dim mXmlPurchaseIndent As String
            ' The service returns XML, which GetDataSet turns into the form-level DS that the
            ' checks below read.
            mXmlPurchaseIndent = mObj.FillDatasetFromProcedure("FabricGRNClosed", mParam).OuterXml
            DS = GetDataSet(mXmlPurchaseIndent, "")
            ' A missing dataset, no tables and no rows all get the same message and the same grid
            ' reset.
            If DS Is Nothing Then
                MsgBox("Record Not Found", MsgBoxStyle.Critical, Me.Text)
                gridDetails.MaxRows = 0
                gridDetails.MaxRows = 12
                Exit Sub
            End If
            If DS.Tables.Count <= 0 Then
                MsgBox("Record Not Found", MsgBoxStyle.Critical, Me.Text)
                gridDetails.MaxRows = 0
                gridDetails.MaxRows = 12
                Exit Sub
            End If
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Record Not Found", MsgBoxStyle.Critical, Me.Text)
                gridDetails.MaxRows = 0
                gridDetails.MaxRows = 12
                Exit Sub
            End If

            With gridDetails
                ' The grid is sized to the exact row count. Data row cntRow is written to grid row
                ' cntRow + 1 because grid rows start at 1.
                .MaxRows = DS.Tables(0).Rows.Count
                For cntRow As Integer = 0 To DS.Tables(0).Rows.Count - 1
                    .Row = cntRow + 1
                    .Col = ColChallanRef
                    .Text = Trim(DS.Tables(0).Rows(cntRow)("ChallanRef"))
                    ' The receipt id kept on the challan cell is what the double-click handler
                    ' reads back.
                    .CellTag = Val(DS.Tables(0).Rows(cntRow)("FabRecid"))
                    .Row = cntRow + 1
                    .Col = colReceivedDate
                    .Text = Trim(DS.Tables(0).Rows(cntRow)("Receiveddate"))
                    .Row = cntRow + 1
                    .Col = colPreparedBy
                    .Text = Trim(DS.Tables(0).Rows(cntRow)("PreparedBy"))

                    .Row = cntRow + 1
                    .Col = colGRNNo
                    ' Val keeps only the leading number, so "00123" shows as 123 and "12A" as 12.
                    .Text = Val(DS.Tables(0).Rows(cntRow)("Grn_no"))
                    .Row = cntRow + 1
                    .Col = colSupplier
                    .Text = Trim(DS.Tables(0).Rows(cntRow)("AccName"))
                    .Row = cntRow + 1
                    .Col = colGatePass
                    .Text = Trim(DS.Tables(0).Rows(cntRow)("GatePass"))
                    .Row = cntRow + 1
                    .Col = colClosedOn
                    .Text = Trim(DS.Tables(0).Rows(cntRow)("ClosedOn"))
                    .Row = cntRow + 1
                    .Col = colClosedstatus
                    ' Any value other than "N" is shown as Closed.
                    If Trim(DS.Tables(0).Rows(cntRow)("Closed")) = "N" Then
                        .Text = "Pending"
                    Else
                        .Text = "Closed"
                    End If
                    .Row = cntRow + 1
                    .Col = colClosedBy
                    .Text = Trim(DS.Tables(0).Rows(cntRow)("ClosedBy"))
                Next
            End With
        Catch ex As Exception
            ' When an error occurs partway through, the rows already written stay in the grid.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub GRNClose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The company id in the Tag is what both search helpers use to restrict results to this
        ' company.
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)

    End Sub

    Private Sub gridDetails_DblClick(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles gridDetails.DblClick
        With gridDetails
            ' Double-clicks react only in the challan column.
            Select Case .ActiveCol
                Case ColChallanRef
                    .Row = .ActiveRow
                    Dim mObj As New SamFabricReceipt
                    mObj.Tag = "GRNClose"
                    mObj.tbrGeneral.ImageList = My.Forms.frmMain.imgIcon
                    .Col = ColChallanRef
                    ' The receipt id is handed over through the shared GFabRecId before Show, so
                    ' it is already set when the receipt form opens.
                    GFabRecId = CLng(Val(.CellTag))
                    mObj.Show()
            End Select
        End With
    End Sub

    Private Sub txtChellanRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChellanRef.KeyDown
        ' KeyDown runs before the key is applied, so this check sees the text as it was before the
        ' keystroke. TextChanged repeats the clearing after the edit.
        If Len(txtChellanRef.Text) = 0 Then
            txtChellanRef.Tag = ""
            txtGRNNo.Text = ""
            txtGRNNo.Tag = ""
        End If
        ' F2 or Enter opens the challan search with the current text as its starting value.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ChallenHelp()
        End If
    End Sub

    Private Sub txtChellanRef_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChellanRef.TextChanged
        ' Runs after the text has changed, so an emptied reference also drops the linked GRN.
        If Len(txtChellanRef.Text) = 0 Then
            txtChellanRef.Tag = ""
            txtGRNNo.Text = ""
            txtGRNNo.Tag = ""
        End If
    End Sub
End Class
