' Gathers a trim goods receipt from the form into a two-table dataset and sends it to the web
' service to be saved, after checking the entry. Save runs valid_ToSave first and stops when it
' returns False. The check walks the header fields in a fixed order, then the grid, and on success
' calls PostActualQty for the active row. Save then builds one header row and detail rows from
' grid lines with a nonzero trim ID, writes the dataset to a local XML file, and posts it through
' kTrimRecSave. A nonzero numeric reply becomes txtGrNo.Tag, and GetGenDs later reads that Tag to
' fetch the print dataset.
Option Strict Off
Option Explicit On

Imports System.Xml.XPath

Partial Public Class frmTrimReceipt
	Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

Private Sub Save()
    ' valid_ToSave is set True only in its last branch, so any earlier Exit Function leaves the
    ' default False and the save stops here without a further message.
    If valid_ToSave = False Then Exit Sub
    Dim ds As New dataset("tblTrimRec")
    Dim cnt As Long
    Dim dsPass As dataset
    Dim decPass As Double
    Dim dsOpenGrd As dataset
    Dim dsV1 As dataset
    Dim xmlDoc As New xml.XmlDocument
    Dim wsv As WovenServ.WovenService
    Dim strPass As String
    Dim strTemp As String
    Dim Recdate As String
    Dim DcDt As String
    Dim RecYr As String
    Dim RecMth As String
    Dim RecDay As String
    Dim DCDAY As String
    Dim Dcyr As String
    Dim DcMnth As String
    Dim DCtype As String
    Dim reccnt As Integer

    Dim dtHdr As DataTable
    Dim dr As DataRow

    ' The wait cursor is restored on the service-error path and after the reply comes back.
    Cursor = Cursors.WaitCursor
    If OptRegular.Checked = True Then
        DCtype = "R"
    ElseIf optCombined.Checked = True Then
        DCtype = "C"
    ElseIf OptGrey.Checked = True Then
        DCtype = "G"
    End If

    ' The header table holds one row. RecSNo takes the number typed in txtGrNo, while RecNo takes
    ' the number in its Tag, which a successful save later overwrites with the service's reply.
    dtHdr = New DataTable("tblTrimRecHdr")
    With dtHdr

        .Columns.Add("PONo", System.Type.GetType("System.Int32"))
        .Columns.Add("RecSNo", System.Type.GetType("System.Int32"))
        .Columns.Add("Finyear", System.Type.GetType("System.Int64"))
        .Columns.Add("RecNo", System.Type.GetType("System.Int32"))
        .Columns.Add("RecDt", System.Type.GetType("System.String"))
        .Columns.Add("DCDt", System.Type.GetType("System.String"))
        .Columns.Add("Remarks", System.Type.GetType("System.String"))
        .Columns.Add("DCNO", System.Type.GetType("System.String"))
        .Columns.Add("RecType", System.Type.GetType("System.String"))
        .Columns.Add("Optype", System.Type.GetType("System.String"))
    End With
    dr = dtHdr.NewRow

    dr("RecSNo") = Val(Me.txtGrNo.Text)
    dr("Finyear") = Val(Me.Finyear)
    dr("RecNo") = Val(txtGrNo.Tag)

    dr("PONO") = Val(Me.txtPoNo.Tag)

    ' Builds a yyyymmdd string: month 3 and day 7 become "03" and "07", so the digits sort in date
    ' order. CDate relies on validation having proved the text is a date.
    Recdate = Year(CDate(txtRecDt.Text)) & IIf(Month(CDate(txtRecDt.Text)) < 10, "0" & Month(CDate(txtRecDt.Text)), Month(CDate(txtRecDt.Text))) & IIf(Day(CDate(txtRecDt.Text)) < 10, "0" & Day(CDate(txtRecDt.Text)), Day(CDate(txtRecDt.Text)))
    dr("RecDt") = Recdate

    DcDt = Year(CDate(txtDcDt.Text)) & IIf(Month(CDate(txtDcDt.Text)) < 10, "0" & Month(CDate(txtDcDt.Text)), Month(CDate(txtDcDt.Text))) & IIf(Day(CDate(txtDcDt.Text)) < 10, "0" & Day(CDate(txtDcDt.Text)), Day(CDate(txtDcDt.Text)))
    dr("DcDt") = DcDt
    dr("Remarks") = Trim(txtRemarks.Text)
    dr("DCNO") = Trim(txtDcNo.Text)
    ' The header always goes out with RecType "R" and the form-level OpType, which also decides
    ' the detail RowType below.
    dr("RecType") = Trim("R")
    dr("OpType") = OpType

    dtHdr.Rows.Add(dr)
    ds.Tables.Add(dtHdr)

    Dim dtDtl As DataTable
    Dim rec As DataRow
    Dim poslno As Integer

    ' The converted and actual quantity columns are sent as zero or blank. Only RecQty, Unit and
    ' the keys come from the grid.
    dtDtl = New DataTable("tblTrimRecDtl")
    With dtDtl

        .Columns.Add("RecNo", System.Type.GetType("System.Int32"))
        .Columns.Add("POSLNo", System.Type.GetType("System.Int32"))
        .Columns.Add("TrimID", System.Type.GetType("System.Int32"))

        .Columns.Add("RecSLNO", System.Type.GetType("System.Int32"))
        .Columns.Add("RecQty", System.Type.GetType("System.Double"))
        .Columns.Add("Unit", System.Type.GetType("System.String"))
        .Columns.Add("FstConvQty", System.Type.GetType("System.Double"))
        .Columns.Add("Fstunit", System.Type.GetType("System.String"))
        .Columns.Add("FstActQty", System.Type.GetType("System.Double"))
        .Columns.Add("SndConvQty", System.Type.GetType("System.Double"))
        .Columns.Add("Sndunit", System.Type.GetType("System.String"))
        .Columns.Add("SndActQty", System.Type.GetType("System.Double"))
        .Columns.Add("ActQty", System.Type.GetType("System.Double"))

        .Columns.Add("PoNo", System.Type.GetType("System.Int32"))
        .Columns.Add("OPType", System.Type.GetType("System.String"))
        .Columns.Add("RowType", System.Type.GetType("System.Int32"))

    End With
    reccnt = 0
    ' A grid row is considered only when its trim ID is nonzero. Column 1 then decides whether the
    ' row is added and with which RowType.
    For cnt = 1 To grdDetails.MaxRows
        grdDetails.Row = cnt
        grdDetails.Col = COLTRIMID
        If Val(grdDetails.Text) <> 0 Then
            rec = dtDtl.NewRow
            With grdDetails
                rec("RecNO") = Val(txtGrNo.Text)
                reccnt = reccnt + 1

                If OpType = "New" Then
                    rec("RecSLNO") = Val(reccnt)
                Else
                    grdDetails.Row = cnt
                    grdDetails.Col = COLSPNO
                    rec("RecSlNo") = Val(grdDetails.CellTag)
                End If
                rec("PoNo") = Val(txtPoNo.Tag)
                .Row = cnt
                .Col = COLPOSLNO
                rec("POSLNO") = Val(.Text)
                .Col = COLTRIMID
                rec("TrimID") = Val(.Text)

                ' Column 11 holds the received quantity; valid_ToSave reads the same column.
                .Col = 11
                rec("RecQty") = Val(.Text)

                .Col = COLUNIT
                rec("Unit") = Trim(.Text)
                rec("Fstunit") = ""
                rec("FstconvQty") = 0
                rec("fstActqty") = 0

                rec("Sndunit") = 0
                rec("SndconvQty") = 0
                rec("SndActqty") = 0

                rec("ActQty") = 0
                rec("OpType") = Trim(OpType)

                ' In New mode, only rows whose column 1 reads 1 are added, as RowType 0. In Edit
                ' mode, a value of 1 gives RowType 1, the text Close gives 4, and anything else,
                ' including 0 or blank, gives 3. For any other OpType, such as Delete, no detail
                ' row is added, so only the header is sent.
                If OpType = "New" Then
                    .Col = 1
                    If Val(.Text) = 1 Then
                        rec("RowType") = 0
                        dtDtl.Rows.Add(rec)
                    End If
                ElseIf OpType = "Edit" Then
                    .Col = 1
                    If Val(.Text) = 1 Then
                        rec("RowType") = "1"
                        dtDtl.Rows.Add(rec)
                    ElseIf Trim(.Text) <> "Close" Then
                        rec("RowType") = "3"
                        dtDtl.Rows.Add(rec)
                    ElseIf Trim(.Text) = "Close" Then
                        rec("RowType") = "4"
                        dtDtl.Rows.Add(rec)
                    End If

                End If
            End With
        End If
    Next

    ds.Tables.Add(dtDtl)

    Try
        ' The dataset is written to a fixed file path. A denied write is ignored so the save still
        ' proceeds, but other IO errors are not caught here.
        ds.WriteXml("C:/TRecDs.Xml")
    Catch ex As UnauthorizedAccessException
    End Try

    wsv = New WovenServ.WovenService
    Try
        ' Any failure in the call shows its message and leaves the form as it is. Finally disposes
        ' the proxy on both paths.
        strPass = wsv.kTrimRecSave(modCommon.GetXMLDoc(ds), 0)
    Catch ex As Exception
        Cursor = Cursors.Default
        MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        Exit Sub
    Finally
        wsv.Dispose()
    End Try
    Cursor = Cursors.Default

    ' The Tag takes the reply only when it is a receipt number.
    ' A nonzero number means success. Non-numeric text is an error message from the service, and a
    ' blank reply shows nothing.
    If Val(strPass) <> 0 Then
        txtGrNo.Tag = strPass
        Cursor = Cursors.Default
        ' After a save, DispPO reloads the PO details before the receipt is printed and Init
        ' resets the form. A delete only resets.
        If OpType <> "Delete" Then
            DispPO()
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Print()
            Init()
        Else
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Init()
        End If
    ElseIf Len(Trim(strPass)) <> 0 Then
        MsgBox(strPass, MsgBoxStyle.Critical, Me.Text)
    Else
    End If
End Sub
''' <summary>
''' Checks run in order, and the first failure shows a message box, focuses the field when it is
''' enabled, marks it through ShowError and exits, leaving the result False.
''' </summary>
Private Function valid_ToSave() As Boolean
    Dim FMBLRejection As Double
    Dim AllowQty As Double
    Dim retval As Boolean
    Dim strMsg As String
    Dim Trimopen As Double
    Dim Trimunit As Double
    Dim cnt As Long
    Dim Trimrec As Double
    Dim spoNo As String
    Dim DcDt As Date
    Dim loopcnt As Integer
    Dim RecDate As Date
    Dim drv As DataRowView
    Dim RecDays As Integer
    Dim ReceiptDt As Date
    Dim TotAct As Double
    Dim rec As DataRow
    Dim RecQty As Double
    Dim RecAct As Double
    retval = False
    Dim CurrQty As Double
    Dim RecCUnit As Double

    ' RecDays limits how far back a new receipt may be dated. Without a positive company in
    ' lblCompany.Tag, the limit is off.
    If Val(lblCompany.Tag) > 0 Then
        RecDays = gblParameterValue("TRecDays", Val(lblCompany.Tag))
    Else
        RecDays = 0
    End If
    If Val(txtVendor.Tag) = 0 Then
        MsgBox(" Please Select the Fabric Supplier Name", MsgBoxStyle.Critical, Me.Text)
        If txtVendor.Enabled = True Then
            txtVendor.Focus()
        End If
        strMsg = "Please Select the Fabric Supplier Name"
        ShowError(txtVendor, strMsg)
        Exit Function
    ElseIf Val(txtPoNo.Tag) = 0 Then
        MsgBox(" Please Select the PO. Number", MsgBoxStyle.Critical, Me.Text)
        If txtPoNo.Enabled = True Then
            txtPoNo.Focus()
        End If
        strMsg = "Please Select the PO.No."
        ShowError(txtPoNo, strMsg)
        Exit Function
    ElseIf IsDate(txtRecDt.Text) = False Then
        MsgBox("Please Enter the Receipt Date", MsgBoxStyle.Critical, Me.Text)
        If txtRecDt.Enabled = True Then
            txtRecDt.Focus()
        End If
        strMsg = "Please Enter the Receipt Date"
        ShowError(txtRecDt, strMsg)
        Exit Function
    End If
    If IsDate(txtRecDt.Text) = True Then
        ' Compares against the machine's Today, while the past-date limit below counts from gDate.
        If CDate(Today) < CDate(txtRecDt.Text) Then
            MsgBox("Future Date Not been Allowed", MsgBoxStyle.Critical, Me.Text)
            If txtRecDt.Enabled = True Then
                txtRecDt.Focus()
            End If
            strMsg = "Future Date Not been Allowed"
            ShowError(txtRecDt, strMsg)
            Exit Function
        End If
    End If

    If RecDays > 0 And OpType = "New" Then
        ' With RecDays 7, a receipt dated eight days before gDate is refused and one dated seven
        ' days before passes. Edits are not limited.
        If CDate(txtRecDt.Text) < DateAdd(DateInterval.Day, -RecDays, CDate(gDate)) Then
            MsgBox("Past Date Should not be allow More then " & RecDays & " Days", MsgBoxStyle.Critical, Me.Text)
            If txtRecDt.Enabled = True Then
                txtRecDt.Focus()
            End If
            strMsg = "Past Date Not been Allowed"
            ShowError(txtRecDt, strMsg)
            Exit Function
        End If
    End If

    If Len(Trim(txtDcNo.Text)) = 0 Then
        MsgBox("Please Enter the DCNO", MsgBoxStyle.Critical, Me.Text)
        If txtDcNo.Enabled = True Then
            txtDcNo.Focus()
        End If
        strMsg = "Please Enter the DCNO"
        ShowError(txtDcNo, strMsg)
        Exit Function
    ElseIf IsDate(txtDcDt.Text) = False Then
        MsgBox("Please Enter the Dc Date", MsgBoxStyle.Critical, Me.Text)
        If txtDcDt.Enabled = True Then
            txtDcDt.Focus()
        End If
        strMsg = "Please Enter the Dc Date"
        ShowError(txtDcDt, strMsg)
        Exit Function
    End If
    If IsDate(txtDcDt.Text) = True Then
        ' An equal DC and receipt date passes; only a DC date later than the receipt date fails.
        If CDate(txtDcDt.Text) > CDate(txtRecDt.Text) Then
            MsgBox("Dc Date Should be Less than Goods Receive Dt", MsgBoxStyle.Critical, Me.Text)
            If txtDcDt.Enabled = True Then
                txtDcDt.Focus()
            End If
            strMsg = "Dc Date Should be Less than Goods Receive Dt"
            ShowError(txtDcDt, strMsg)
            Exit Function
        End If
    End If

    With grdDetails
        For cnt = 1 To .MaxRows
                .Row = cnt
                .Col = 1
                ' Column 1 marks the rows to check: any nonzero value needs a received quantity in
                ' column 11 and a unit. A row reading Close counts toward the minimum of one but
                ' skips those checks, since Val of that text is 0. Save itself picks rows by trim
                ' ID, not by this column.
                If Val(.Text) <> 0 Then
                    retval = True
                    .Row = cnt
                    .Col = 8
                    Trimopen = Val(.CellTag)
                    .Col = 9
                    Trimrec = Val(.Text)
                    .Col = 10
                    Trimunit = Val(.CellTag)
                    .Col = 11
                    RecQty = Val(.Text)

                    TotAct = Val(Trimopen) + Val(Trimrec) + Val(AllowQty)

                    If Val(RecQty) = 0 And Val(AllowQty) = 0 Then
                        MsgBox("Please Enter the Receive Qty", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(11, cnt)
                        .Focus()
                        Exit Function
                    End If
                    .Col = COLUNIT
                    If Len(.Text) = 0 Then
                        MsgBox("Please Enter the Unit", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(COLUNIT, cnt)
                        .Focus()
                        Exit Function
                    End If
                    RecAct = Val(Trimunit) + Val(RecQty)
                    TotAct = Val(TotAct) + Val(TotAct) * (Me.TrimRecAllow / 100)

                ElseIf Trim(.Text) = "Close" Then
                    retval = True
                End If
            Next
        ' When at least one row qualifies, the result is set True and PostActualQty runs for the
        ' grid's active row before Save builds the dataset.
        If retval = False Then
            MsgBox(" Minumum One Record To Save Transactions", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        Else
            valid_ToSave = True
            Me.PostActualQty(Val(grdDetails.ActiveRow))
        End If
    End With
End Function
''' <summary>
''' Asks the service to run kFabGenRecPrint for the receipt number in txtGrNo.Tag with type G, and
''' turns the XML it returns into a dataset through cnvtToDs. The Tag must already hold a saved
''' receipt number, as Save sets it.
''' </summary>
Private Function GetGenDs() As dataset
    Dim strXML As String
    Dim xmlDoc As xml.XmlDocument
    Dim objWS As WovenServ.WovenService
    Dim prmGrNo As WovenServ.SqlParameter
    Dim prmType As WovenServ.SqlParameter
    Dim prms() As WovenServ.SqlParameter

    objWS = New WovenServ.WovenService
    xmlDoc = New xml.XmlDocument
    GetGenDs = New dataset


    prmGrNo = New WovenServ.SqlParameter
    prmType = New WovenServ.SqlParameter

    With prmGrNo
        .ParameterName = "@RecNO"
        .DbType = WovenServ.DbType.Int64
        .Value = Val(Me.txtGrNo.Tag)
    End With

    With prmType
        .ParameterName = "@Type"
        .DbType = WovenServ.DbType.String
        .Value = "G"
    End With

    prms = New WovenServ.SqlParameter() {prmGrNo, prmType}
    ' The returned document is serialized and reloaded into a fresh XmlDocument before conversion.
    ' A failed call or bad XML raises to the caller, since nothing here catches it.
    strXML = objWS.FillDatasetFromProcedure("kFabGenRecPrint", prms).OuterXml
    xmlDoc.LoadXml(strXML)
    GetGenDs = cnvtToDs(xmlDoc)
End Function

End Class
