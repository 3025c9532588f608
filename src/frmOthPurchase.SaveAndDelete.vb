' Saves, deletes and picks the vendor for a purchase order on this form, with all persistence done
' through calls to the WovenService object. Save checks the form, then copies the header fields,
' the item grid and the tax grid into three tables of one DataSet. It sends that DataSet as XML in
' a single call and reads back a '#'-separated reply. Delete logs a deletion history entry before
' asking the service to remove the order, and stops if the history step fails. Both Save and
' Delete call init after a success, and VendorHelp fills the vendor Text and Tag that Save later
' reads.
Imports ADODB
Imports DataAccess_Net.clsDataAccess
Imports System.Xml
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms.DataGridTableStyle
Imports System.Threading

Partial Public Class frmOthPurchase
    Inherits System.Windows.Forms.Form

#Region "Function"


    ''' <summary>
    ''' Builds the header, detail and tax tables from the controls, then sends them for saving. In
    ''' New mode the reply fills the order number text and tag, and the saved order is printed
    ''' before the form is reset.
    ''' </summary>
    Private Sub Save()
        ' Both checks must pass before anything is built, so a failing check leaves the form and
        ' its data unchanged.
        If Not Valid_ToSave() Then Exit Sub
        If Not DetailSave() Then Exit Sub

        Dim ds As New DataSet
        Dim SlNo As Long = 0

        ' CalcTotal and Total run before the header row is filled, so the amount text boxes read
        ' below hold recalculated figures.
        CalcTotal()

        Dim ptdDetail As Long
        Dim StrGtNumber As String

        Dim strChar As String


        Dim XMLDoc As New XmlDocument

        Dim wx As New WovenServ.WovenService

        Me.Cursor = Cursors.WaitCursor
        ' strChar is the fixed PoType code and also the prefix shown in the order number after a
        ' new save. StrGtNumber holds the PurType code until it is reused for the service reply.
        strChar = "O"
        StrGtNumber = "R"


        Total()


        ' Each column name and type in this table has to match what TrimPurchaseSave expects,
        ' because the whole DataSet is serialised and sent as one XML document.
        Dim tblTrimPurHdr As New DataTable("tblTrimPurHdr")
        Dim rowTblMasterHdr As DataRow

        With tblTrimPurHdr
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
            .Columns.Add("ExRate", Type.GetType("System.Double"))
            .Columns.Add("OtherTaxCap", Type.GetType("System.String"))
            .Columns.Add("OtherTaxAmt", Type.GetType("System.Double"))
            .Columns.Add("AdjCap", Type.GetType("System.String"))
            .Columns.Add("RndAmt", Type.GetType("System.Double"))
            .Columns.Add("SampleNo", Type.GetType("System.Int32"))
            .Columns.Add("ProcPurNo", Type.GetType("System.String"))
            .Columns.Add("ProcPoNo", Type.GetType("System.Int32"))
            .Columns.Add("ETD", Type.GetType("System.String"))
            .Columns.Add("ETA", Type.GetType("System.String"))
            .Columns.Add("PartShip", Type.GetType("System.String"))
            .Columns.Add("TranShip", Type.GetType("System.String"))
            .Columns.Add("ExcessQty", Type.GetType("System.String"))
            .Columns.Add("DrawBack", Type.GetType("System.String"))
            .Columns.Add("BankID", Type.GetType("System.Int32"))
            .Columns.Add("Process", Type.GetType("System.String"))
            .Columns.Add("TestRpt", Type.GetType("System.String"))
            .Columns.Add("EntryId", Type.GetType("System.Int64"))
            .Columns.Add("TotalDiscountAmt", Type.GetType("System.Double"))
            .Columns.Add("ToSupp", Type.GetType("System.String"))
        End With


        rowTblMasterHdr = tblTrimPurHdr.NewRow
        ' For a new order the Tag is assumed empty, so Val gives 0. After a save, the Tag holds
        ' the key returned by the service.
        rowTblMasterHdr("PONo") = Val(txtPoNo.Tag)
        rowTblMasterHdr("Finyear") = Val(Finyear)
        Dim StrTDt As String
        ' Builds a year, month, day string from the PO date by joining the parts. The month and
        ' day get a leading "0" when they are below ColRemarks. CDate raises an exception if the
        ' text is not a date.
        StrTDt = DateAndTime.Year(CDate(txtPoDT.Text)) & IIf(DateAndTime.Month(CDate(txtPoDT.Text)) < ColRemarks, "0" & DateAndTime.Month(CDate(txtPoDT.Text)), DateAndTime.Month(CDate(txtPoDT.Text))) & IIf(DateAndTime.Day(CDate(txtPoDT.Text)) < ColRemarks, "0" & DateAndTime.Day(CDate(txtPoDT.Text)), DateAndTime.Day(CDate(txtPoDT.Text)))

        rowTblMasterHdr("PoDt") = StrTDt

        Dim strDelDt As String
        strDelDt = DateAndTime.Year(CDate(txtDelDt.Text)) & IIf(DateAndTime.Month(CDate(txtDelDt.Text)) < ColRemarks, "0" & DateAndTime.Month(CDate(txtDelDt.Text)), DateAndTime.Month(CDate(txtDelDt.Text))) & IIf(DateAndTime.Day(CDate(txtDelDt.Text)) < ColRemarks, "0" & DateAndTime.Day(CDate(txtDelDt.Text)), DateAndTime.Day(CDate(txtDelDt.Text)))

        rowTblMasterHdr("DelDt") = strDelDt
        rowTblMasterHdr("Potype") = Trim(strChar)
        rowTblMasterHdr("VendorID") = Val(txtVendor.Tag)
        rowTblMasterHdr("CompanyID") = Val(lblCompany.Tag)
        rowTblMasterHdr("PurType") = Trim(StrGtNumber)
        rowTblMasterHdr("BDetails") = Trim(txtDetails.Text)
        rowTblMasterHdr("MDetails") = Trim(txtOtherInst.Text)
        rowTblMasterHdr("PDestination") = Trim(txtPortDest.Text)
        rowTblMasterHdr("POrigin") = Trim(txtPortOrigin.Text)
        rowTblMasterHdr("FShip1") = Trim(txtShip1.Text)
        rowTblMasterHdr("FShip2") = Trim(txtShip2.Text)
        rowTblMasterHdr("FPMTBY") = Trim(cboPayment.Text)
        rowTblMasterHdr("FTerms") = Trim(txtDays.Text)
        rowTblMasterHdr("FpTransmit") = Trim(txtPortTransit.Text)
        rowTblMasterHdr("FMode") = Trim(cboTransport.Text)
        rowTblMasterHdr("Curr") = Trim(txtCurr.Text)
        rowTblMasterHdr("Source") = Trim(cboSource.Text)
        rowTblMasterHdr("ProcessPoNo") = Val(0)
        rowTblMasterHdr("Reference") = Trim("")
        rowTblMasterHdr("TaxID") = Val(0)
        rowTblMasterHdr("SurPer") = Val(0)
        rowTblMasterHdr("TaxPer") = Val(0)
        rowTblMasterHdr("taxAMt") = Val(txtTaxAmt.Text)
        rowTblMasterHdr("SurAmt") = Val(0)
        rowTblMasterHdr("NetAmt") = Val(txtActNetAmt.Text)
        rowTblMasterHdr("Remarks") = Trim(txtRemarks.Text)
        rowTblMasterHdr("TotAmt") = Val(txtTotAmt.Text)
        rowTblMasterHdr("ToUnit") = Val(txtUnit.Tag)
        rowTblMasterHdr("Type") = Trim(lblGoods.Tag)
        rowTblMasterHdr("OrderID") = Val(0)
        rowTblMasterHdr("OpType") = OpType
        ' The exchange rate is stored as 0 for Local purchases. Any other source takes the value
        ' typed in txtExRate.
        If cboSource.Text = "Local" Then
            rowTblMasterHdr("ExRate") = Val(0)
        Else
            rowTblMasterHdr("ExRate") = Val(txtExRate.Text)
        End If
        rowTblMasterHdr("OtherTaxCap") = Trim("")
        rowTblMasterHdr("OtherTaxAmt") = Val(0)
        rowTblMasterHdr("AdjCap") = Trim(cboPlus.Text)
        rowTblMasterHdr("RndAmt") = Val(txtPlus.Text)
        rowTblMasterHdr("SampleNo") = Val(0)
        rowTblMasterHdr("ProcPurNo") = Trim("")
        rowTblMasterHdr("ProcPoNo") = Val(0)
        rowTblMasterHdr("Process") = Trim("")
        Dim strETADt As String
        strETADt = DateAndTime.Year(txtETA.Value) & IIf(DateAndTime.Month(txtETA.Value) < ColRemarks, "0" & DateAndTime.Month(txtETA.Value), DateAndTime.Month(txtETA.Value)) & IIf(DateAndTime.Day(txtETA.Value) < ColRemarks, "0" & DateAndTime.Day(txtETA.Value), DateAndTime.Day(txtETA.Value))

        rowTblMasterHdr("ETA") = strETADt


        Dim strETDDt As String
        strETDDt = DateAndTime.Year(txtETD.Value) & IIf(DateAndTime.Month(txtETD.Value) < ColRemarks, "0" & DateAndTime.Month(txtETD.Value), DateAndTime.Month(txtETD.Value)) & IIf(DateAndTime.Day(txtETD.Value) < ColRemarks, "0" & DateAndTime.Day(txtETD.Value), DateAndTime.Day(txtETD.Value))
        rowTblMasterHdr("ETD") = strETDDt
        'PartShip
        rowTblMasterHdr("PartShip") = Trim(cboPartShip.Text)

        rowTblMasterHdr("TranShip") = Trim(CboTranShip.Text)
        rowTblMasterHdr("ExcessQty") = Trim(txtExQty.Text)
        ' The check boxes are stored as the single characters "Y" or "N".
        If chkDrawBack.Checked Then
            rowTblMasterHdr("DrawBack") = "Y"
        Else
            rowTblMasterHdr("DrawBack") = "N"
        End If
        If chkTestReport.Checked Then
            rowTblMasterHdr("TestRpt") = "Y"
        Else
            rowTblMasterHdr("TestRpt") = "N"
        End If
        rowTblMasterHdr("EntryId") = Val(gblUserId)
        rowTblMasterHdr("TotalDiscountAmt") = Val(txtDisAmt.Text)
        rowTblMasterHdr("ToSupp") = Trim(txtSupp.Text)

        ' BankId takes the id that a lookup placed in txtBank.Tag, not the text that is shown.
        rowTblMasterHdr("BankId") = Val(txtBank.Tag)

        tblTrimPurHdr.Rows.Add(rowTblMasterHdr)

        ds.Tables.Add(tblTrimPurHdr)


        Dim dr_Trim_details As DataRow


        Dim tblTrimPurDtls As New DataTable("tblTrimPurDtl")
        ' Detail columns that this form does not use are still sent, filled with zeros or empty
        ' strings, so the table keeps its full column layout.
        With tblTrimPurDtls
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
            .Columns.Add("SDelDt", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        SlNo = 1
        With grdDetails
            ' Reads every grid row, but the RowType block below decides whether the row is added
            ' to the table.
            For ptdDetail = 1 To grdDetails.MaxRows
                ' MaxSaveId and PoSlNo have no initialiser, so VB keeps their values from one loop
                ' pass to the next. This lets them count up across the rows.
                Dim MaxSaveId As Long
                Dim PoSlNo As Long
                dr_Trim_details = tblTrimPurDtls.NewRow
                .Row = ptdDetail
                ' In New mode the serial counts every grid row, including rows not selected for
                ' saving. If rows 1 to 3 are ticked, unticked, ticked, the saved rows get serials
                ' 1 and 3.
                If OpType = "New" Then
                    MaxSaveId = MaxSaveId + 1
                    dr_Trim_details("PoSlNo") = Val(MaxSaveId)
                Else
                    .Row = ptdDetail
                    .Col = 8
                    ' In Edit mode the stored serial is kept in the CellTag of column 8. A row
                    ' without one takes the last serial seen plus one. For example, tags 4, 0, 0
                    ' give serials 4, 5, 6.
                    If Val(.CellTag) <> 0 Then
                        dr_Trim_details("PoslNo") = Val(.CellTag)
                        PoSlNo = CLng(Val(.CellTag))
                    Else
                        PoSlNo = PoSlNo + 1
                        dr_Trim_details("PoslNo") = PoSlNo
                    End If
                End If
                .Col = 2 : dr_Trim_details("TrimId") = Val(.Text)

                dr_Trim_details("SpNo") = Val("")
                dr_Trim_details("Allow") = Val(0)
                .Col = 7 : dr_Trim_details("nRate") = Val(.Text)
                .Col = 5 : dr_Trim_details("nQty") = Val(.Text)
                .Col = 8 : dr_Trim_details("Amount") = Val(.Text)
                .Col = 6 : dr_Trim_details("Unit") = Trim(.Text)
                .Col = ColRemarks : dr_Trim_details("Remarks") = Trim(.Text)
                dr_Trim_details("ActConvQty") = Val(0)
                dr_Trim_details("FstConvQty") = Val(0)
                dr_Trim_details("FstUnit") = Trim("")
                dr_Trim_details("FstActQty") = Val(0)
                dr_Trim_details("SndConvQty") = Val(0)
                dr_Trim_details("SndUnit") = Trim(0)
                dr_Trim_details("SndActQty") = Val(0)
                dr_Trim_details("Color") = Trim("")
                dr_Trim_details("ASize") = Trim("")
                Dim strDelDate As String
                ' Every detail row gets the header delivery date, not a date of its own.
                strDelDate = DtToYMD(CDate(txtDelDt.Text))
                dr_Trim_details("SDelDt") = Trim(strDelDate)
                dr_Trim_details("OpType") = Trim(OpType)

                .Row = ptdDetail
                ' New mode adds only rows whose column 1 is 1, all with RowType 0.
                If OpType = "New" Then
                    .Col = 1
                    If Val(.Text) = 1 Then
                        dr_Trim_details("RowType") = "0"
                        tblTrimPurDtls.Rows.Add(dr_Trim_details)
                    End If
                ElseIf OpType = "Edit" Then
                    .Col = 1
                    ' In Edit mode, a ticked row with no stored serial is sent as RowType 0 and a
                    ' ticked row with one as RowType 1. An unticked row with a stored serial is
                    ' sent as RowType 3, unless its column 1 text is "Close". Any other row is
                    ' skipped.
                    If Val(.Text) = 1 Then
                        .Col = 8
                        If Val(.CellTag) = 0 Then
                            dr_Trim_details("RowType") = "0"
                            tblTrimPurDtls.Rows.Add(dr_Trim_details)
                        Else
                            dr_Trim_details("RowType") = "1"
                            tblTrimPurDtls.Rows.Add(dr_Trim_details)
                        End If
                    Else
                        If Trim(.Text) <> "Close" Then
                            .Col = 8
                            If Val(.CellTag) <> 0 Then
                                dr_Trim_details("RowType") = "3"
                                tblTrimPurDtls.Rows.Add(dr_Trim_details)
                            End If
                        End If
                    End If
                End If

            Next
        End With
        ds.Tables.Add(tblTrimPurDtls)
        'Finish Purchase Details

        'TaxDetails
        Dim tblPoTaxDtl As New DataTable
        Dim rowTaxDtl As DataRow

        tblPoTaxDtl = New DataTable("tblPoTaxDtl")
        With tblPoTaxDtl
            .Columns.Add("TaxName1", Type.GetType("System.String"))
            .Columns.Add("TaxName2", Type.GetType("System.String"))
            .Columns.Add("PoType", Type.GetType("System.String"))
            .Columns.Add("TaxPer1", Type.GetType("System.Double"))
            .Columns.Add("TaxPer2", Type.GetType("System.Double"))
            .Columns.Add("TaxAmt1", Type.GetType("System.Double"))
            .Columns.Add("TaxAmt2", Type.GetType("System.Double"))
            .Columns.Add("SlNo", Type.GetType("System.Int32"))
            .Columns.Add("Taxtype", Type.GetType("System.String")) '' Added for Returnable Removed or Nonreturnable

        End With

        ' A blank tax row with SlNo 0 is always added first, so the tax table is sent with at
        ' least one row even when the tax grid has no selected lines.
        rowTaxDtl = tblPoTaxDtl.NewRow
        rowTaxDtl("TaxName1") = ""
        rowTaxDtl("TaxName2") = ""
        rowTaxDtl("PoType") = ""
        rowTaxDtl("TaxPer1") = 0
        rowTaxDtl("TaxPer2") = 0
        rowTaxDtl("TaxAmt1") = 0
        rowTaxDtl("TaxAmt2") = 0
        rowTaxDtl("SlNo") = 0
        rowTaxDtl("TaxType") = ""
        tblPoTaxDtl.Rows.Add(rowTaxDtl)

        With grdTaxDtl
            For ptdDetail = 1 To .MaxRows
                .Row = ptdDetail
                .Col = 1
                ' Only tax rows with a non-zero value in column 1 are sent. Each one stores its
                ' grid row number as SlNo and is marked with PoType "T".
                If Val(.Value) <> 0 Then
                    rowTaxDtl = tblPoTaxDtl.NewRow

                    .Col = 3 : rowTaxDtl("TaxName1") = Trim(.Text)
                    .Col = 6 : rowTaxDtl("TaxName2") = Trim(.Text)
                    .Col = 3 : rowTaxDtl("PoType") = "T"
                    .Col = 4 : rowTaxDtl("TaxPer1") = Val(.Text)
                    .Col = 7 : rowTaxDtl("TaxPer2") = Val(.Text)
                    .Col = 5 : rowTaxDtl("TaxAmt1") = Val(.Text)
                    .Col = 8 : rowTaxDtl("TaxAmt2") = Val(.Text)
                    rowTaxDtl("SlNo") = ptdDetail
                    .Col = 2 : rowTaxDtl("TaxType") = Trim(.Text)

                    tblPoTaxDtl.Rows.Add(rowTaxDtl)
                End If
            Next
        End With
        ds.Tables.Add(tblPoTaxDtl)

        Try
            ' A copy of the DataSet is written to a local file. Only an access-denied failure is
            ' ignored here, so any other write error leaves this Sub as an exception.
            ds.WriteXml("C:\Spl.Xml")
        Catch ex As UnauthorizedAccessException
        End Try

        wx = New WovenServ.WovenService

        ' -1 is the infinite timeout value, so a long save is not cut off on the client side.
        wx.Timeout = -1

        Try
            ' The reply is a plain string. On failure the error is shown and the Sub exits with
            ' the form kept as it is, so the user can retry.
            StrGtNumber = wx.TrimPurchaseSave(GetXMLDoc(ds))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub

        End Try
        wx.Dispose()
        ' A reply without '#' is treated as an error message and shown as it is. This includes an
        ' empty reply, which shows an empty box. A reply such as "125#3410" counts as a success.
        Dim ArrStr() As String = StrGtNumber.Split("#")
        Me.Cursor = Cursors.Default
        If ArrStr.Length = 1 Then
            MsgBox(StrGtNumber, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
        ElseIf ArrStr.Length > 1 Then
            ' Only new orders take the returned number. Part 0 is shown with the "O-" prefix and
            ' part 1 goes into the Tag, which later saves and deletes use as the key.
            If OpType = "New" Then
                txtPoNo.Text = strChar & "-" & ArrStr(0)
                txtPoNo.Tag = ArrStr(1)
            End If

            TabControl1.TabIndex = 1
            TabControl1.Focus()
            MsgBox("Records Saved", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)

            ' Print runs before init, so it still sees the saved order on the form.
            Print()
            init()
        End If


    End Sub
    ''' <summary>
    ''' Deletes the current order after confirmation and a required reason. The history entry is
    ''' written before the delete call, so a delete that fails afterwards still leaves that entry.
    ''' </summary>
    Private Sub Delete()
        If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' InputBox returns "" on Cancel too, so the user cannot leave this loop without typing a
        ' reason.
        Do
            StrReason = InputBox("Enter Reason", "Reason")
            If StrReason = "" Then
                MsgBox("Reason Should be Enter !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            End If
        Loop While StrReason = ""

        Dim StrDeleteHistory As String
        Try
            ' The history text records the PO number, vendor, date and net amount as they appear
            ' on the form.
            StrDeleteHistory = Common.DeleteHistory("Other PO", "PoNo:" & txtPoNo.Text & " Vendor:" & txtVendor.Text, "Pot Dt:" & txtPoDT.Text & " Amount:" & txtnetAmt.Text, StrReason)
            ' The history call reports failure through "Error:" in its returned text rather than
            ' by raising an exception. Either kind of failure stops the delete.
            If StrDeleteHistory.IndexOf("Error:") >= 0 Then
                MsgBox(StrDeleteHistory, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If
        Catch ex As Exception
            StrDeleteHistory = ex.Message
            MsgBox(StrDeleteHistory, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try

        Dim StrDelStatus As String
        Try
            Dim WsOthPurchase As New WovenServ.WovenService
            ' The key sent is the numeric Tag, not the displayed "O-" number text.
            StrDelStatus = WsOthPurchase.TrimPurchaseDelete(Val(txtPoNo.Tag))
            WsOthPurchase = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try


        ' An empty or blank status means success. Any other text is the service's error message
        ' and is shown, and the form is left unchanged.
        If StrDelStatus.Trim() = "" Then
            MsgBox("Records Deleted", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            init()
        Else
            MsgBox(StrDelStatus, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
        End If

    End Sub
    ''' <summary>
    ''' Opens the general search limited to account types O and T, starting from whatever is already
    ''' typed in txtVendor. The chosen name goes to Text and its id to Tag, which Save reads as
    ''' VendorID.
    ''' </summary>
    Private Sub VendorHelp()
        Dim strCon As String
        Dim ClsCommon As New clsGblSearch
        Dim ClsGenMaster As New clsGblSearch.GenMasterType

        ' strCon starts as Nothing, and VB treats Nothing as an empty string when joining, so the
        ' filter is just this AND clause.
        strCon = strCon & " And AccType in ('O','T')"
        ClsGenMaster = ClsCommon.GeneralMaster(strCon, "Vendor Help", Trim(txtVendor.Text))
        txtVendor.Text = Trim(ClsGenMaster.AccName)
        txtVendor.Tag = Val(ClsGenMaster.AccId)

        ' Moves focus to the first cell of the item grid, so entry continues with the detail rows
        ' after the vendor is chosen.
        grdDetails.SetActiveCell(1, 1)
        grdDetails.Focus()

    End Sub

#End Region

End Class
