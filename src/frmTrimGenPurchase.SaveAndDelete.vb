' Holds the save, delete and lookup logic of the trim purchase order form. Save checks the
' entries, then builds a DataSet with a one-row header table and a detail table taken from the
' checked grid lines, and sends it as XML to TrimPurchaseSave. The reply is split on '#' to tell
' an error message from a success that returns the order number and key. The grid keeps each
' picked master id in a cell's CellTag, which the lookup handlers write and Save reads back. The
' form-level OpType ("New" or "Edit") decides how line serials and row types are set. Option
' Strict Off permits the late-bound call in currencyHelp.
Option Strict Off
Option Explicit On

Partial Public Class frmTrimGenPurchase
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stops early, with nothing sent, if Valid_ToSave or DetailSave returns False. Otherwise it
    ''' packs the form into the tables tblTrimPurHdr and tblTrimPurDtl and submits them in one
    ''' service call. On success it shows the returned number, prints, writes XML and resets the
    ''' form. On any failure the entries stay on screen for correction.
    ''' </summary>
    Private Sub Save()
        ' Line serial counter for new orders; it starts at 0, so the first checked line gets
        ' serial 1.
        Dim TSLNo As Long
        ' Running serial for lines added during an edit; it follows the highest existing serial
        ' seen so far in grid order.
        Dim TPSLno As Integer

        If Valid_ToSave() = False Then Exit Sub
        If DetailSave() = False Then Exit Sub
        Dim tblDetails As DataTable
        Dim mrowDetails As DataRow
        Dim mDs As DataSet
        Dim mPurNo, sPoNo, pType, PurType, sFTerms, sFMode, sCurr, sFNo, sFImpFNo, sAdjCap, MDelDt, sPoDt, Source, MDeliveryAt, mBillBy, MBillAt, mDeliveryBy As String
        Dim MPQty As Double
        Dim PO As Long
        Dim mOrderID As Long
        Dim cntr As Long
        Dim reccnt As Long
        Dim mblnNew As Boolean
        Dim strSQL As String
        Dim Xml As Xml.XmlDocument
        Dim sCurDate As String
        Dim ErrMsg As String
        Dim WovenServ As WovenServ.WovenService
        Dim RetStr() As String
        Dim i As Long

        PO = 0

        Xml = New Xml.XmlDocument
        WovenServ = New WovenServ.WovenService

        Me.Cursor = Cursors.WaitCursor

        sPoNo = "G"
        PurType = "R"
        ' Total runs before txtnetAmt and txtTotAmt are copied into the header row.
        Total()

        mDs = New DataSet
        tblDetails = New DataTable("tblTrimPurHdr")

        With tblDetails

            .Columns.Add("PoNo", Type.GetType("System.Int32"))
            .Columns.Add("Finyear", Type.GetType("System.Int32"))
            .Columns.Add("PoDt", Type.GetType("System.String"))
            .Columns.Add("DelDt", Type.GetType("System.String"))
            .Columns.Add("PoType", Type.GetType("System.String"))

            .Columns.Add("VendorID", Type.GetType("System.Int32"))
            .Columns.Add("CompanyID", Type.GetType("System.Int32"))
            .Columns.Add("PurType", Type.GetType("System.String"))
            .Columns.Add("FTerms", Type.GetType("System.String"))
            .Columns.Add("FMode", Type.GetType("System.String"))

            .Columns.Add("Curr", Type.GetType("System.String"))
            .Columns.Add("Source", Type.GetType("System.String"))
            .Columns.Add("NetAmt", Type.GetType("System.Double"))
            .Columns.Add("TotAmt", Type.GetType("System.Double"))
            .Columns.Add("Remarks", Type.GetType("System.String"))

            .Columns.Add("Type", Type.GetType("System.String"))
            .Columns.Add("OrderID", Type.GetType("System.Int32"))

            .Columns.Add("AdjCap", Type.GetType("System.String"))
            .Columns.Add("RndAmt", Type.GetType("System.Double"))

            .Columns.Add("SampleNo", Type.GetType("System.Int32"))
            .Columns.Add("EntryId", Type.GetType("System.Int64"))

            .Columns.Add("BillBy", Type.GetType("System.String"))
            .Columns.Add("BillAt", Type.GetType("System.String"))
            .Columns.Add("DeliveryBy", Type.GetType("System.String"))
            .Columns.Add("DeliveryAt", Type.GetType("System.String"))


            .Columns.Add("ToUnit", Type.GetType("System.Int32"))
            .Columns.Add("ToSupp", Type.GetType("System.String"))
            .Columns.Add("Optype", Type.GetType("System.String"))

        End With
        ' Builds the date text by joining year, month and day, and puts a leading "0" before the
        ' month or day when that part is below CoLUOM. The same is done for the delivery date on
        ' the next line.
        sPoDt = Year(CDate(txtPoDT.Text)) & IIf(Month(CDate(txtPoDT.Text)) < CoLUOM, "0" & Month(CDate(txtPoDT.Text)), Month(CDate(txtPoDT.Text))) & IIf(Day(CDate(txtPoDT.Text)) < CoLUOM, "0" & Day(CDate(txtPoDT.Text)), Day(CDate(txtPoDT.Text)))
        MDelDt = Year(CDate(txtDelDt.Text)) & IIf(Month(CDate(txtDelDt.Text)) < CoLUOM, "0" & Month(CDate(txtDelDt.Text)), Month(CDate(txtDelDt.Text))) & IIf(Day(CDate(txtDelDt.Text)) < CoLUOM, "0" & Day(CDate(txtDelDt.Text)), Day(CDate(txtDelDt.Text)))

        mrowDetails = tblDetails.NewRow
        ' Val turns an empty Tag into 0, so a new order goes out with PoNo 0. The same Tag also
        ' fills OrderID below.
        mrowDetails("PONo") = Val(txtPoNo.Tag)
        mrowDetails("Finyear") = Val(Finyear)
        mrowDetails("PoDt") = sPoDt
        mrowDetails("DelDt") = MDelDt
        ' sPoNo is always "G" here. Its value is also the prefix of the number shown after a
        ' successful new save.
        mrowDetails("PoType") = sPoNo
        mrowDetails("VendorID") = Val(txtVendor.Tag)
        mrowDetails("CompanyID") = Val(lblCompany.Tag)
        mrowDetails("PurType") = IIf(RBSample.Checked = True, "S", "G").ToString
        mrowDetails("FTerms") = Trim(txtcreditterms.Text)
        mrowDetails("FMode") = Trim(cboPayment.Text)
        mrowDetails("Curr") = Trim(txtCurr.Text)
        mrowDetails("Source") = Trim(cboSource.Text)
        mrowDetails("NetAmt") = Val(txtnetAmt.Text)
        mrowDetails("TotAmt") = Val(txtTotAmt.Text)
        mrowDetails("Remarks") = Trim(txtremarks.Text)


        mPurNo = ""
        ' Maps the selected purchase-for radio button to a one-letter Type. Self and Supplier both
        ' give "S", and the value stays empty when none is checked.
        If RBSelf.Checked = True Then
            mPurNo = "S"
        ElseIf RBBuyer.Checked = True Then
            mPurNo = "B"
        ElseIf RBFactory.Checked = True Then
            mPurNo = "F"
        ElseIf RBSupplier.Checked = True Then
            mPurNo = "S"
        End If
        mrowDetails("Type") = mPurNo

        mrowDetails("OrderID") = Val(txtPoNo.Tag)
        mrowDetails("AdjCap") = Trim(CBAdjustment.Text)
        mrowDetails("RndAmt") = Val(txtadjustment.Text)

        mrowDetails("SampleNo") = Val(txtSampNo.Tag)
        mrowDetails("EntryId") = Val(gblUserId)

        mBillBy = ""
        ' Bill-by letter: F, S, B or O, or empty when no option is checked. Only the unit's text
        ' is sent as BillAt, not the id kept in txtbillunit.Tag.
        If RBBillFactory.Checked = True Then
            mBillBy = "F"
        ElseIf RBBillSelf.Checked = True Then
            mBillBy = "S"
        ElseIf RBBillBuyer.Checked = True Then
            mBillBy = "B"
        ElseIf RBBillOthrs.Checked = True Then
            mBillBy = "O"
        End If
        mrowDetails("BillBy") = mBillBy

        mrowDetails("BillAt") = Trim(txtbillunit.Text)

        mDeliveryBy = ""
        ' Delivery-by letter: F, S or O, or empty when no option is checked.
        If RBDelFactory.Checked = True Then
            mDeliveryBy = "F"
        ElseIf RBDelSelf.Checked = True Then
            mDeliveryBy = "S"
        ElseIf RBDelOthers.Checked = True Then
            mDeliveryBy = "O"
        End If
        mrowDetails("DeliveryBy") = mDeliveryBy
        mrowDetails("DeliveryAt") = Trim(txtUnit.Text)

        mrowDetails("ToSupp") = Trim(txtspecialins.Text)
        ' Each row carries OpType as well, so the service receives the mode with both the header
        ' and the lines.
        mrowDetails("Optype") = OpType
        tblDetails.Rows.Add(mrowDetails)

        mDs.Tables.Add(tblDetails)

        ' The header table already belongs to mDs, so reusing the variable for the detail table
        ' leaves it unchanged.
        tblDetails = New DataTable("tblTrimPurDtl")

        With tblDetails
            .Columns.Add("POSLNo", Type.GetType("System.Int32"))
            .Columns.Add("StyleNo", Type.GetType("System.String"))
            .Columns.Add("PoNo", Type.GetType("System.Int32"))
            .Columns.Add("TrimId", Type.GetType("System.Int32"))
            .Columns.Add("StylishId", Type.GetType("System.Int32"))
            .Columns.Add("Ref1", Type.GetType("System.String"))
            .Columns.Add("Ref2", Type.GetType("System.String"))
            .Columns.Add("nQty", Type.GetType("System.Double"))
            .Columns.Add("Qty_UomId", Type.GetType("System.Int32"))
            .Columns.Add("Rate", Type.GetType("System.Double"))
            .Columns.Add("Rate_UomId", Type.GetType("System.Int32"))
            .Columns.Add("Amount", Type.GetType("System.Double"))
            .Columns.Add("SDelDt", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("RowType", Type.GetType("System.Int32"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        cntr = 1
        With grdDetails

            ' Row 0 is the header row, so data starts at row 1. A new DataRow is made on each pass
            ' but is only added when the row-type rules below accept it.
            For reccnt = 1 To .MaxRows
                mrowDetails = tblDetails.NewRow

                .Row = reccnt
                .Col = 1
                ' Only lines whose column 1 value is positive are looked at. Column 1 is the
                ' selection or status cell tested again below.
                If Val(.Value) > 0 Then
                    If OpType = "New" Then

                        TSLNo = TSLNo + 1
                        mrowDetails("PoSlNo") = Val(TSLNo)
                    Else
                        .Row = reccnt
                        .Col = COLVALUE
                        ' An existing line keeps its serial in the CellTag of COLVALUE. A zero tag
                        ' marks a line added in this edit, which takes the next running serial.
                        ' For example, tags 4 and 5 followed by an untagged line give it serial 6.
                        If Val(.CellTag) <> 0 Then
                            mrowDetails("PoslNo") = Val(.CellTag)
                            TPSLno = CInt(Val(.CellTag))
                        Else

                            TPSLno = TPSLno + 1
                            mrowDetails("PoslNo") = TPSLno
                        End If
                    End If
                    .Col = 2
                    mrowDetails("StyleNo") = Trim(.Text)
                    mrowDetails("PoNo") = Val(txtPoNo.Tag)
                    .Col = 3
                    ' Ids come from CellTag, which the F2 lookups fill. The visible cell text only
                    ' holds descriptions.
                    mrowDetails("TrimId") = Val(.CellTag)
                    .Col = 5
                    mrowDetails("StylishId") = Val(.CellTag)
                    .Col = 6
                    mrowDetails("Ref1") = Trim(.Text)
                    .Col = 7
                    mrowDetails("Ref2") = Trim(.Text)
                    .Col = 9
                    ' Quantity is read from column 9, the cell the trim lookup moves focus to.
                    mrowDetails("nQty") = Val(.Text)
                    .Col = CoLUOM
                    mrowDetails("Qty_UomId") = Val(.CellTag)
                    .Col = ColRate
                    mrowDetails("Rate") = Val(.Text)
                    .Col = COLUOMRate
                    mrowDetails("Rate_UomId") = Val(.CellTag)
                    .Col = COLVALUE
                    mrowDetails("Amount") = Val(.Text)
                    .Col = ColREQQDT
                    ' A blank or invalid line date is sent as "19000101" rather than left empty.
                    If IsDate(.Text) = True Then
                        MDelDt = DtToYMD(CDate(.Text))
                    Else
                        MDelDt = "19000101"
                    End If
                    mrowDetails("SDelDt") = MDelDt
                    .Col = ColRemarks
                    mrowDetails("Remarks") = Trim(.Text)
                    mrowDetails("OpType") = OpType

                    ' RowType codes sent to the service: 0 for a line with no stored serial, 1 for
                    ' a checked line that has one, 3 for a stored line whose column 1 is not
                    ' checked and not "Closed". In new mode only checked lines are sent, all as 0.
                    If OpType = "New" Then

                        .Col = 1
                        If Val(.Text) = 1 Then

                            mrowDetails("RowType") = "0"
                            tblDetails.Rows.Add(mrowDetails)
                        End If
                    ElseIf OpType = "Edit" Then


                        .Col = 1
                        If Val(.Text) = 1 Then

                            .Col = COLVALUE
                            If Val(.CellTag) = 0 Then
                                mrowDetails("RowType") = "0"
                                tblDetails.Rows.Add(mrowDetails)
                            Else
                                mrowDetails("RowType") = "1"
                                tblDetails.Rows.Add(mrowDetails)
                            End If

                        ElseIf Trim(.Text) <> "Closed" Then

                            .Col = COLVALUE
                            If Val(.CellTag) <> 0 Then

                                mrowDetails("RowType") = "3"
                                tblDetails.Rows.Add(mrowDetails)
                            End If
                        End If
                    End If
                End If

            Next reccnt
        End With

        mDs.Tables.Add(tblDetails)
        Try
            ' Keeps a local XML copy of the request. Only UnauthorizedAccessException is caught
            ' here, so a denied write does not stop the save.
            mDs.WriteXml("C:\Spl.Xml")
        Catch ex As UnauthorizedAccessException
        End Try
        WovenServ = New WovenServ.WovenService
        WovenServ.Timeout = -1
        Try
            ' A failure in the call itself resets the cursor, shows the exception text and leaves
            ' the form as it is.
            ErrMsg = WovenServ.TrimPurchaseSave(GetXMLDoc(mDs))
        Catch Excep As Exception
            Me.Cursor = Cursors.Default
            MsgBox(Excep.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        WovenServ.Dispose()
        ' A successful reply holds at least two '#'-separated parts: the display number, then the
        ' key. For example, "123#456" shows "G-123" and stores 456 in the Tag. A reply with no
        ' '#', including an empty one, is shown as an error.
        RetStr = ErrMsg.Split("#"c)

        Me.Cursor = Cursors.Default

        If RetStr.Length = 1 Then
            MsgBox(ErrMsg, MsgBoxStyle.Critical, Me.Text)
        Else
            If RetStr.Length > 1 Then
                ' In edit mode the number and Tag already on the form are kept.
                If OpType = "New" Then
                    txtPoNo.Text = sPoNo & "-" & RetStr(0)
                    txtPoNo.Tag = RetStr(1)
                End If
            End If
            TabControl1.SelectedIndex = 0
            MsgBox("Records Saved", MsgBoxStyle.Information, Me.Text)
            Print()
            WriteXml()

            init()
        End If
    End Sub
    ''' <summary>
    ''' Looks up PurNo for the order key in txtPoNo.Tag and shows it in a message. The key goes
    ''' through Val, so only a number is placed in the SQL text. Any failure, including a result
    ''' table with no rows, is swallowed and nothing is shown.
    ''' </summary>
    Private Sub DispPO()
        Dim mDs As DataSet
        Dim strSQL As String
        Dim strXml As String
        Dim WovenService As WovenServ.WovenService
        WovenService = New WovenServ.WovenService

        mDs = New DataSet

        Try
            strSQL = "Select PurNo from tblTrimPurhdr where PoNo=" & CStr(Val(txtPoNo.Tag))
            strXml = WovenService.ExecuteQuery(Trim(strSQL)).OuterXml
            mDs = GetDataSet(strXml, "")
            If mDs.Tables.Count > 0 Then

                MsgBox("Po No is :" & Trim(CStr(mDs.Tables(0).Rows(0).Item("PurNo"))))
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Asks the service to delete the order whose key is in txtPoNo.Tag. An empty or blank reply
    ''' means success and resets the form. Any other reply is shown as an error, and a thrown
    ''' exception shows its full text with the form untouched.
    ''' </summary>
    Private Sub Delete()

        Dim ErrStr As String

        Try

            Dim WovenServ As New WovenServ.WovenService

            ErrStr = WovenServ.TrimPurchaseDelete(CLng(Val(txtPoNo.Tag)))
            WovenServ = Nothing


        Catch ex As Exception

            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try


        If ErrStr.Trim = "" Then
            MsgBox("Records Deleted", MsgBoxStyle.Information, Me.Text)
            init()
        Else
            MsgBox(ErrStr, MsgBoxStyle.Critical, Me.Text)
        End If


    End Sub
    ''' <summary>
    ''' strSQL starts as Nothing, so the filter passed to the search is just the AccType clause for
    ''' types T and P. The chosen name and id are copied into txtVendor. Focus then moves to the PO
    ''' number when it can take input, otherwise to Source.
    ''' </summary>
    Private Sub VendorHelp()

        Dim Help As New clsGblSearch
        Dim rsGen As clsGblSearch.GenMasterType
        Dim strSQL As String
        strSQL = strSQL & " And AccType in ('T','P')"
        rsGen = Help.GeneralMaster(strSQL, "Vendor Help", Trim(txtVendor.Text))
        txtVendor.Text = Trim(rsGen.AccName)
        txtVendor.Tag = Val(rsGen.AccId)
        If txtPoNo.Enabled = True Then
            txtPoNo.Focus()
        Else
            cboSource.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter or F2 in the vendor box opens the vendor search.
    ''' </summary>
    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            VendorHelp()
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        VendorHelp()
    End Sub

    ''' <summary>
    ''' A double-click on the header cell of column 1 checks or unchecks every line. blnSelectall
    ''' records the last state applied so the next double-click reverses it.
    ''' </summary>
    Private Sub grdDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdDetails.DblClick

        If e.row = 0 Then
            If e.col = 1 Then
                If blnSelectall = True Then
                    SelectAll(grdDetails, False)
                    blnSelectall = False
                Else
                    SelectAll(grdDetails, True)
                    blnSelectall = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' F2, or a key code equal to COLVALUE, opens the search that fits the active column: trim item
    ''' (3), style (5), quantity unit (10) or rate unit (12). Each search writes a description to
    ''' the cell text and the id to CellTag, where Save reads it, and only when the search reports
    ''' Ret True.
    ''' </summary>
    Private Sub grdDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        Dim CalDis As Double
        If e.keyCode = Keys.F2 Or e.keyCode = COLVALUE Then
            With grdDetails
                Select Case .ActiveCol

                    Case 3

                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        Dim Help As New clsGblSearch
                        Dim rsTrimCode As New clsGblSearch.TrimCodeType
                        ' After a trim is chosen, column 4 gets the item code with the stock in
                        ' its tag, and column 3 gets the description with TrimID in its tag.
                        ' Column 8 shows the stock to two decimals, for example 12.5 becomes
                        ' "12.50". Focus then jumps to the quantity cell in column 9.
                        rsTrimCode = Help.TrimITemCodee(Trim(.Text), "", 1, True, "M")

                        If rsTrimCode.Ret = True Then

                            .Row = .ActiveRow
                            .Col = 4
                            .Text = Trim(rsTrimCode.ItemCode)
                            .CellTag = Trim(rsTrimCode.Stock)
                            .Col = 3
                            .Text = Trim(rsTrimCode.TrimDesc)
                            .CellTag = CStr(Val(rsTrimCode.TrimID))
                            .Col = 8
                            .Text = Format(Val(rsTrimCode.Stock), "#0.00")

                            .SetActiveCell(9, .ActiveRow)
                            .Focus()
                        End If
                        Help = Nothing
                        rsTrimCode = Nothing


                    Case 5

                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        Dim Help As New clsGblSearch
                        Dim rs As New clsGblSearch.StylishType
                        rs = Help.StylishMaster(Trim(.Text))

                        If rs.Ret = True Then

                            .Row = .ActiveRow
                            .Col = 5
                            .Text = Trim(rs.StylishDesc)
                            .CellTag = CStr(Val(rs.StylishId))
                        End If
                        rs = Nothing
                        Help = Nothing
                    Case 10

                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        Dim Help As New clsGblSearch
                        Dim rs As New clsGblSearch.UOMType
                        ' The chosen unit is written to column CoLUOM, read by Save as Qty_UomId.
                        ' Gridedit then runs whether or not a unit was picked.
                        rs = Help.UOMMasterHelp("", "UOM Master", Trim(.Text), 1, "UOM Code")

                        If rs.Ret = True Then

                            .Row = .ActiveRow
                            .Col = CoLUOM
                            .Text = Trim(rs.UOMDesc)
                            .CellTag = CStr(Val(rs.UOMId))
                        End If
                        rs = Nothing
                        Help = Nothing
                        Gridedit()

                    Case 12
                        .Row = .ActiveRow
                        .Col = .ActiveCol
                        Dim Help As New clsGblSearch
                        Dim rs As New clsGblSearch.UOMType
                        ' The rate unit id goes to COLUOMRate, read by Save as Rate_UomId.
                        rs = Help.UOMMasterHelp("", "UOM Master", Trim(.Text), 1, "UOM Code")

                        If rs.Ret = True Then

                            .Row = .ActiveRow
                            .Col = COLUOMRate
                            .Text = Trim(rs.UOMDesc)
                            .CellTag = CStr(Val(rs.UOMId))
                        End If
                        rs = Nothing
                        Help = Nothing
                        Gridedit()
                End Select
            End With
        End If

    End Sub

    Private Sub grdDetails_EditModeEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdDetails.EditModeEvent

    End Sub

    Private Sub grdDetails_Change(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdDetails.Change

    End Sub
    ''' <summary>
    ''' Fills the delivery unit name and id only when the search reports Ret True. A cancelled
    ''' search leaves the earlier values in place.
    ''' </summary>
    Private Sub DelivertoFactoryHelp()

        Dim Help As New clsGblSearch
        Dim rsFac As clsGblSearch.FabPurUnitType
        rsFac = Help.FabPurUnit(Trim(txtUnit.Text))
        If rsFac.Ret = True Then
            txtUnit.Text = Trim(rsFac.UnitName)
            txtUnit.Tag = Val(rsFac.TypeId)
        End If

    End Sub
    ''' <summary>
    ''' Same lookup as the delivery unit, applied to the bill-to unit box.
    ''' </summary>
    Private Sub BilltoFactoryHelp()

        Dim Help As New clsGblSearch
        Dim rsFac As clsGblSearch.FabPurUnitType
        rsFac = Help.FabPurUnit(Trim(txtbillunit.Text))
        If rsFac.Ret = True Then
            txtbillunit.Text = Trim(rsFac.UnitName)
            txtbillunit.Tag = Val(rsFac.TypeId)
        End If

    End Sub

    ''' <summary>
    ''' For "Local" the currency box gets focus only if it is enabled. For any other source it is
    ''' set to INR and focused.
    ''' </summary>
    Private Sub cboSource_MuseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

        If cboSource.Text = Trim("Local") Then
            If txtCurr.Enabled = True Then
                txtCurr.Focus()
            End If
        Else
            txtCurr.Text = Trim("INR")
            txtCurr.Focus()
        End If

    End Sub

    ''' <summary>
    ''' A Local source fixes the currency to INR and locks the box. Any other source unlocks it for
    ''' entry.
    ''' </summary>
    Private Sub cboSource_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If cboSource.Text = "Local" Then
            txtCurr.Text = Trim("INR")
            txtCurr.Enabled = False
        Else
            txtCurr.Enabled = True
            If txtCurr.Enabled = True Then
                txtCurr.Focus()
            End If
        End If
    End Sub

    Private Sub txtTaxPer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    ''' <summary>
    ''' Help is declared As Object, so CountryMaster is bound at run time. A cancelled search
    ''' returns without changes. On success the currency code and country id are stored and focus
    ''' moves to the first grid cell.
    ''' </summary>
    Private Sub currencyHelp()

        Dim Help As Object = New clsGblSearch
        Dim rsFC As clsGblSearch.CountryType
        rsFC = Help.CountryMaster("", "Currency Help", Trim(txtCurr.Text), 2)
        If rsFC.Ret = False Then
            Exit Sub
        End If

        txtCurr.Text = Trim(rsFC.Currency)
        txtCurr.Tag = Val(rsFC.CountryId)
        grdDetails.SetActiveCell(1, 1)
        grdDetails.Focus()
    End Sub

    Private Sub Label8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.Click
        currencyHelp()
    End Sub

    ''' <summary>
    ''' Enter or F2 in the currency box opens the currency search.
    ''' </summary>
    Private Sub txtCurr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            currencyHelp()
        End If
    End Sub

    ''' <summary>
    ''' For a new order, editing the PO date resets the delivery date to 30 days later, for example
    ''' 1 March gives 31 March. CDate raises an exception while the text is not a valid date.
    ''' </summary>
    Private Sub txtPoDT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If OpType = "New" Then
            txtDelDt.Text = DateAdd(DateInterval.Day, 30, CDate(txtPoDT.Text))
        End If
    End Sub


    ''' <summary>
    ''' Adds one empty line at the bottom of the grid. The line becomes part of a save only once its
    ''' column 1 is set.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grdDetails.MaxRows = grdDetails.MaxRows + 1
    End Sub

End Class
