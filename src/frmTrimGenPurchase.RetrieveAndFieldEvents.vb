' Loads a trim general purchase order into the form and recomputes its line values. A PO search
' (TrimGenHelp), filtered by the chosen vendor and company, fills the header boxes and then calls
' RetrieveEdit. RetrieveEdit pulls one DataSet from the web service, giving table 0 to RetreiveHdr
' and table 1 to LoadGridNew. Gridedit runs on every edit of the quantity or rate column: it
' converts between quantity and rate units through tblUOMConvertMst, rewrites each row's value and
' puts the sum in txtTotAmt. Across these methods a control's Tag, or a grid cell's CellTag, holds
' the record id while Text holds what the user sees, and several lookups test Val(Tag) to decide
' whether a record is already chosen.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Math
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports BarcodeLib.Barcode.WinForms
Imports Microsoft.Office.Interop

Partial Public Class frmTrimGenPurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the sample lookup only while txtSampNo.Tag is zero, so once a sample id is stored,
    ''' either by this lookup or by RetreiveHdr, further Enter, F2 or label clicks do nothing. On a
    ''' pick, Text gets the sample serial number and Tag gets the sample id. Where is passed empty,
    ''' so the search has no extra filter.
    ''' </summary>
    Private Sub SampleHelp()
        Dim clsSearch As New clsGblSearch()
        Dim SampleVal As New clsGblSearch.SampleType
        Dim Where As String = ""

        If Val(txtSampNo.Tag) = 0 Then
            SampleVal = clsSearch.SampleHelp(Trim(txtSampNo.Text), Where)
            If SampleVal.Ret Then
                txtSampNo.Text = Val(SampleVal.SampSNo)
                txtSampNo.Tag = Val(SampleVal.SampNo)
            End If
            clsSearch = Nothing
            SampleVal = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Enter and F2 open the same sample lookup as a click on lblSampNo.
    ''' </summary>
    Private Sub txtSampNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SampleHelp()
        End If
    End Sub

    Private Sub lblSampNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        SampleHelp()
    End Sub

    Private Sub txtTaxName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = Keys.Enter Or eventArgs.KeyCode = Keys.F2 Then
        End If
    End Sub

    Private Sub Label29_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Private Sub cboSource_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Private Sub txtSurCharge_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub grdDetails_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdDetails.LostFocus
    End Sub
    ''' <summary>
    ''' Recomputes every grid row's value and the grand total from scratch instead of adjusting a
    ''' single row. The unit conversion table is read again from the web service on each call, and
    ''' each keystroke in the quantity or rate column makes a call through grdDetails_EditChange.
    ''' </summary>
    Private Sub Gridedit()
        Dim nQty As Double = 0
        Dim dblConvQty As Double
        Dim nRate As Double = 0
        dblConvQty = 0
        Dim nTotVal As Double = 0
        Dim nRateUomId As Integer
        Dim nQtyUOMId As Integer = 0
        nRateUomId = 0
        Dim QtyUom As String = ""
        Dim RateUom As String = ""
        Dim strOpr As String = ""
        Dim Cnt As Integer
        Try
            Dim dsUOM As New DataSet
            Dim obj As New WovenServ.WovenService
            Dim strquery As String = " select UOMConverterId,Base_UOMID,Target_UOMId,ToConvertOpr,ToConvertValue " & _
                                    " from tblUOMConvertMst "
            Dim strOutput As String = obj.ExecuteQuery(strquery).OuterXml
            dsUOM = GetDataSet(strOutput, "")

            ' In each row, column 9 holds the quantity. CoLUOM and COLUOMRate hold unit names in
            ' Text and unit ids in CellTag, as LoadGridNew writes them.
            With grdDetails
                For Cnt = 1 To .MaxRows
                    .Row = Cnt
                    .Col = 9
                    nQty = Val(.Text)
                    .Col = CoLUOM
                    QtyUom = Trim(.Text)
                    nQtyUOMId = Val(.CellTag)

                    .Col = ColRate
                    nRate = Val(.Text)
                    .Col = COLUOMRate
                    RateUom = Trim(.Text)
                    nRateUomId = Val(.CellTag)

                    ' The lookup uses the rate unit as Base_UOMID and the quantity unit as
                    ' Target_UOMId, so a pair stored the other way round is not found and gives
                    ' factor 0 with no operator. If the service returns no table at all,
                    ' dblConvQty and strOpr keep the values from the row before, because they are
                    ' declared outside the loop.
                    If dsUOM.Tables.Count > 0 Then
                        Dim RowUOMsDisp() As DataRow
                        RowUOMsDisp = dsUOM.Tables(0).Select("Base_UOMID ='" & nRateUomId & "' And Target_UOMId='" & nQtyUOMId & "'")
                        If RowUOMsDisp.Length > 0 Then
                            dblConvQty = RowUOMsDisp(0)("ToConvertValue")
                            strOpr = RowUOMsDisp(0)("ToConvertOpr")
                        Else
                            dblConvQty = 0
                            strOpr = ""
                        End If
                    End If

                    ' A row with a zero rate or zero quantity shows 0.000 and adds nothing to the
                    ' total, since the running sum is taken only in the Else branch.
                    .Col = COLVALUE
                    'Convert to Same Type
                    If nRate = 0 Or nQty = 0 Then
                        .Text = Format(0, "0.000")
                    Else
                        ' Unit names are compared without regard to case, so "KGS" and "kgs" count
                        ' as the same unit. The value is then plain quantity times rate, for
                        ' example 10 × 5 = 50.000, with no factor and no 12.
                        If LCase(QtyUom) = LCase(RateUom) Then
                            .Text = Format(Val(nQty * nRate), "0.000")
                        Else
                            ' With operator "x", the value is rate times factor times quantity
                            ' times 12. For example, rate 5, factor 2 and quantity 10 give
                            ' 1200.000. Any other operator divides instead, so the same inputs
                            ' give 5 / 2 * 10 * 12 = 300.000. A zero factor gives 0.000.
                            If LCase(strOpr) = "x" Then
                                .Text = Format((Val(nRate * dblConvQty) * nQty * 12), "#0.000")
                            ElseIf dblConvQty <> 0 Then
                                .Text = Format((nRate / dblConvQty * nQty * 12), "#0.000")
                            Else
                                .Text = Format(0, "#0.000")
                            End If
                        End If

                        .Col = COLVALUE
                        ' The total adds up the formatted cell text, so each row counts rounded to
                        ' three decimals. For example, rows of 1.0004 and 2.0004 add up to 3.000.
                        nTotVal = nTotVal + Val(.Text)
                    End If
                Next Cnt
                ' The total is written as an unformatted Double, unlike RetreiveHdr, which shows
                ' four decimals.
                txtTotAmt.Text = nTotVal
            End With

            Exit Sub
        Catch excp As Exception
            ' An error shows only its message. Rows already rewritten stay changed, and txtTotAmt
            ' is not updated, because its assignment comes after the loop.
            MsgBox(excp.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Works only when OpType is not "New". Each filter fragment starts with "And" and is added
    ''' only when the vendor or company Tag is nonzero, so clearing the company link (Tag "")
    ''' searches all companies. After a pick, the header boxes are filled from the search result and
    ''' RetrieveEdit loads the full order. Ena_Head and Ena_Det are then called with False, while
    ''' txtPoNo is left enabled so another order can be chosen.
    ''' </summary>
    Private Sub TrimGenHelp()

        Dim SQry As String
        If OpType <> "New" Then

            Dim purchasesType As New clsGblSearch.TrimPOType
            If Val(txtVendor.Tag) <> 0 Then
                SQry = SQry & " And H.VendorID = " & Val(txtVendor.Tag)
            End If
            If Val(lblCompany.Tag) <> 0 Then
                SQry = SQry & " and H.companyID =" & Val(lblCompany.Tag)
            End If
            Dim srtTtype As New clsGblSearch()
            purchasesType = srtTtype.TrimsGenPOHelp(Trim(txtPoNo.Text), SQry, True)
            If purchasesType.Ret Then
                txtPoNo.Text = Trim(purchasesType.PurNo)
                txtPoNo.Tag = Val(purchasesType.PONO)
                txtPoDT.Text = Trim(purchasesType.PoDt)
                txtPoDT.Tag = Trim(purchasesType.PoDt)
                txtDelDt.Text = Trim(purchasesType.DelDt)
                txtVendor.Text = Trim(purchasesType.Vendor)
                txtVendor.Tag = Val(purchasesType.vendorId)
                lblCompany.Text = Trim(purchasesType.Company)
                lblCompany.Tag = Val(purchasesType.CompanyId)
                srtTtype = Nothing
                purchasesType = Nothing
                If OpType <> "New" Then
                    RetrieveEdit(CLng(Val(txtPoNo.Tag)))
                    txtPoNo.Enabled = True
                    Ena_Head(False)
                    Ena_Det(False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' KTrimGenPurRet returns the order as XML, and GetDataSet turns it into tables. Table 0 is the
    ''' header and table 1 the detail lines. The toolbar is switched to its edit/delete state only
    ''' after both are shown.
    ''' </summary>
    Private Sub RetrieveEdit(ByVal lngPONO As Long)
        Dim obj As New WovenServ.WovenService
        Dim Ds As New DataSet
        Dim Output As String = obj.KTrimGenPurRet(lngPONO).OuterXml
        Ds = GetDataSet(Output, "")
        RetreiveHdr(Ds)
        LoadGridNew(Ds)
        ToolbarWhenEditOrDelete(tbrGeneral)
    End Sub

    ''' <summary>
    ''' Fills the grid from row 1 downward, one grid row per detail record, and returns without
    ''' change when table 1 is missing or empty. Column 1 is set to 1, the same checked value that
    ''' SelectAll writes. The Amount column is shown as stored and is recalculated only when an edit
    ''' triggers Gridedit.
    ''' </summary>
    Private Sub LoadGridNew(ByVal DS As DataSet)

        Dim cntRow As Integer
        If DS.Tables.Count < 2 Then
            Exit Sub
        End If
        If DS.Tables(1).Rows.Count = 0 Then
            Exit Sub
        End If
        With grdDetails
            For cntRow = 0 To DS.Tables(1).Rows.Count - 1
                .Row = cntRow + 1
                .Col = 1
                .Text = 1
                .Col = 2
                .Text = DS.Tables(1).Rows(cntRow).Item("StyleNo")
                .Col = 3
                .Text = DS.Tables(1).Rows(cntRow).Item("ItemDesc")
                ' CellTags carry the ids: TrimId here and StylishId in column 5.
                .CellTag = DS.Tables(1).Rows(cntRow).Item("TrimId")
                .Col = 4
                .Text = DS.Tables(1).Rows(cntRow).Item("ItemCode")
                .Col = 5
                .Text = DS.Tables(1).Rows(cntRow).Item("StylishDesc")
                .CellTag = DS.Tables(1).Rows(cntRow).Item("StylishId")
                .Col = 6
                .Text = Trim(DS.Tables(1).Rows(cntRow).Item("Ref1"))
                .Col = 7
                .Text = Trim(DS.Tables(1).Rows(cntRow).Item("Ref2"))
                .Col = 8
                .Text = Val(DS.Tables(1).Rows(cntRow).Item("StockQty"))
                .Col = 9
                .Text = DS.Tables(1).Rows(cntRow).Item("nQty")
                .Col = CoLUOM
                .Text = DS.Tables(1).Rows(cntRow).Item("QtyUOM")
                ' Gridedit reads the quantity and rate unit ids from these CellTags to find the
                ' conversion row, so they must be loaded for the value formula to use a factor.
                .CellTag = DS.Tables(1).Rows(cntRow).Item("Qty_UomId")
                .Col = ColRate
                .Text = DS.Tables(1).Rows(cntRow).Item("nRate")
                .Col = COLUOMRate
                .Text = DS.Tables(1).Rows(cntRow).Item("RateUOM")
                .CellTag = DS.Tables(1).Rows(cntRow).Item("Rate_UomId")
                .Col = COLVALUE
                .Text = DS.Tables(1).Rows(cntRow).Item("Amount")
                .Col = ColREQQDT
                .Text = DS.Tables(1).Rows(cntRow).Item("SDelDt")
                .Col = ColRemarks
                .Text = DS.Tables(1).Rows(cntRow).Item("Remarks")

            Next cntRow
        End With
    End Sub

    ''' <summary>
    ''' Reads only the first header row. Single-letter codes choose radio buttons; a code that
    ''' matches no branch leaves those buttons as they were.
    ''' </summary>
    Private Sub RetreiveHdr(ByVal Ds As DataSet)
        Try
            If Ds.Tables(0).Rows.Count > 0 Then
                With Ds.Tables(0).Rows(0)
                    txtCurr.Text = Trim(.Item("Curr"))
                    txtUnit.Text = Trim(.Item("DeliveryAt"))


                    ' BillBy F, S, B and O select factory, self, buyer and others billing.
                    ' DeliveryBy below accepts F, S and O.
                    If Trim(.Item("BillBy")) = "F" Then
                        RBBillFactory.Checked = True
                    ElseIf Trim(.Item("BillBy")) = "S" Then
                        RBBillSelf.Checked = True
                    ElseIf Trim(.Item("BillBy")) = "B" Then
                        RBBillBuyer.Checked = True
                    ElseIf Trim(.Item("BillBy")) = "O" Then
                        RBBillOthrs.Checked = True
                    End If
                    txtbillunit.Text = Trim(.Item("BillAt"))
                    If Trim(.Item("DeliveryBy")) = "F" Then
                        RBDelFactory.Checked = True
                    ElseIf Trim(.Item("DeliveryBy")) = "S" Then
                        RBDelSelf.Checked = True
                    ElseIf Trim(.Item("DeliveryBy")) = "O" Then
                        RBDelOthers.Checked = True
                    End If
                    ' Any PurType other than "S" selects General.
                    If Trim(.Item("PurType")) = "S" Then
                        RBSample.Checked = True
                    Else
                        RBGeneral.Checked = True
                    End If
                    txtspecialins.Text = Trim(.Item("SpecialIns"))
                    txtcreditterms.Text = Trim(.Item("FTerms"))
                    cboPayment.Text = Trim(.Item("FMode"))

                    txtremarks.Text = Trim(.Item("Remarks"))
                    cboSource.Text = Trim(.Item("Source"))
                    txtnetAmt.Text = Val(.Item("NetAmt"))
                    txtTotAmt.Text = Val(.Item("TotAmt"))
                    ' Type codes S, B and F select RBSelf, RBBuyer and RBFactory.
                    If Trim(.Item("Type")) = "S" Then
                        RBSelf.Checked = True
                    ElseIf Trim(.Item("Type")) = "B" Then
                        RBBuyer.Checked = True
                    ElseIf Trim(.Item("Type")) = "F" Then
                        RBFactory.Checked = True
                    ElseIf Trim(.Item("Type")) = "S" Then
                        RBSupplier.Checked = True
                    End If

                    CBAdjustment.Text = Trim(.Item("AdjCap"))
                    txtadjustment.Text = Trim(.Item("RndAmt"))
                    ' This replaces the TotAmt value set above with a four-decimal form, for
                    ' example 1234.5 shows as 1234.5000.
                    txtTotAmt.Text = Format(Val(.Item("TotAmt")), "#0.0000")

                    ' Storing a nonzero sample id in Tag makes SampleHelp skip its lookup for the
                    ' loaded order.
                    txtSampNo.Text = Val(.Item("SampleSno"))
                    txtSampNo.Tag = Val(.Item("Sampleno"))
                End With
            End If
        Catch excp As Exception
            MsgBox(excp.Message, MsgBoxStyle.Information, Me.Text)
        End Try


        Try

        Catch Excep As Exception

        End Try

    End Sub

    ''' <summary>
    ''' F2 and Enter run the PO search, the same as a click on Label7.
    ''' </summary>
    Private Sub txtPoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            TrimGenHelp()
        End If
    End Sub

    Private Sub Label7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label7.Click
        TrimGenHelp()
    End Sub

    ''' <summary>
    ''' Focused boxes turn a pale yellow-green and go back to white on leaving. RGB packs red in the
    ''' low byte, the OLE order that ColorTranslator.FromOle expects. The vendor, PO number and PO
    ''' date boxes call DisposeError when they lose focus.
    ''' </summary>
    Private Sub txtVendor_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        txtVendor.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtVendor_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        DisposeError()
        txtVendor.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))

    End Sub

    Private Sub txtPoNo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        txtPoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtPoNo_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        DisposeError()
        txtPoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtPoDT_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        DisposeError()
    End Sub

    Private Sub txtCurr_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        txtCurr.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtCurr_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        txtCurr.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' Runs on every activation, not just the first, so Finyear is read again for the current
    ''' company and the tab and panel sizes are reset each time the form regains focus.
    ''' </summary>
    Private Sub frmTrimGenPurchase_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Finyear = CLng(gblParameterValue("FinYear", gblCompDet.CompanyId))
        Me.TabControl1.Size = New System.Drawing.Size(700, 444)
        Me.Panel2.Size = New System.Drawing.Size(700, 20)
    End Sub

    Private Sub Print()


    End Sub

    Private Sub cboPlus_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Private Sub cboPlus_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Private Sub txtPlus_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub txtOtherInst_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub grdDetails_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_ClickEvent) Handles grdDetails.ClickEvent


    End Sub

    Private Sub cboFstUnitPer_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub txtFstPoQty_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Only the quantity column (9) and the rate column start a full recalculation, so the total
    ''' follows the typing.
    ''' </summary>
    Private Sub grdDetails_EditChange(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdDetails.EditChange
        If grdDetails.ActiveCol = 9 Or grdDetails.ActiveCol = ColRate Then Gridedit()

    End Sub

    ''' <summary>
    ''' Works as a toggle. With a company chosen, a click clears it to "For All Companies" with an
    ''' empty Tag, which Val reads as 0, so TrimGenHelp adds no company filter. With none chosen, it
    ''' opens the company lookup.
    ''' </summary>
    Private Sub lblCompany_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCompany.LinkClicked
        If Val(lblCompany.Tag) <> 0 Then
            lblCompany.Text = ""
            lblCompany.Tag = ""
            lblCompany.Text = "For All Companies"
        Else
            CompanyHelp()
        End If
    End Sub

    ''' <summary>
    ''' Searches with no filter. If the lookup returns without a pick, the label and Tag stay as
    ''' they were.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim clsCompany As New clsGblSearch()
        Dim CompType As New clsGblSearch.CompanyType
        CompType = clsCompany.CompanyHelp("")
        If CompType.Ret = True Then
            lblCompany.Text = Trim(CompType.Company)
            lblCompany.Tag = Val(CompType.CompanyId)
        End If
    End Sub

    Private Sub cboPayment_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = Keys.Enter Then
        End If
    End Sub

    Private Sub txtExRate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = Keys.Enter Then
        End If
    End Sub

    Private Sub txtDays_KeyDown1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = Keys.Enter Then
        End If
    End Sub

    Private Sub BankHelp()
        Dim Where As String
        Dim clsgnl As New clsGblSearch
        Dim GenMasterVal As New clsGblSearch.GenMasterType
        Where = Where + " And AccType in ('B')"

    End Sub

    Private Sub txtBank_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = Keys.Enter Or eventArgs.KeyCode = Keys.F2 Then
            BankHelp()
        End If
    End Sub

    Private Sub lblBank_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        BankHelp()
    End Sub

    Private Sub txtBank_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Collects Val of the grid's current-column text for each row into a comma list, then removes
    ''' the trailing comma. For example, values 12 and 15 give "12,15" and the fragment " And
    ''' F.TrimID in (12,15)". With no rows, the list stays empty and the handler returns.
    ''' </summary>
    Private Sub lblFix_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Where As String
        Dim WhereAppend As String
        Dim Cnt As Integer
        With grdDetails
            For Cnt = 1 To .MaxRows
                .Row = Cnt

                Where = Where & Val(grdDetails.Text) & ","
            Next

            If Len(Where) = 0 Then
                Exit Sub
            End If

            Where = Mid(Where, 1, Len(Where) - 1)

            WhereAppend = " And F.TrimID in (" & Trim(Where) & ")"

        End With
    End Sub
    Private Sub PostRate()


    End Sub

    ''' <summary>
    ''' PostRate runs before Total.
    ''' </summary>
    Private Sub cmdItemAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        PostRate()
        Total()

    End Sub

    Private Sub CmdItemClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Sets column 1 to 1 or 0 in every row except those whose column 1 reads "Locked", "Close" or
    ''' "NA"; those status texts are kept.
    ''' </summary>
    Private Sub SelectAll(ByVal grd As AxFPSpread.AxvaSpread, ByVal blnCheck As Boolean)
        Dim Cnt As Long

        With grd
            For Cnt = 1 To .MaxRows
                .Row = Cnt
                .Col = 1
                If .Text <> "Locked" And .Text <> "Close" And .Text <> "NA" Then
                    If blnCheck = True Then
                        .Text = 1
                    Else
                        .Text = 0
                    End If
                End If
            Next Cnt
        End With
    End Sub

    ''' <summary>
    ''' Enter moves focus into the grid at row 1, column 1.
    ''' </summary>
    Private Sub cboSource_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = Keys.Enter Then
            grdDetails.SetActiveCell(1, 1)
            grdDetails.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sets the shared GuIdentity value to "T" when the form closes.
    ''' </summary>
    Private Sub frmTrimGenPurchase_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        GuIdentity = "T"
    End Sub

    ''' <summary>
    ''' Emptying the unit box also clears its Tag, so no id from an earlier pick stays behind.
    ''' </summary>
    Private Sub txtUnit_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)

        If Len(txtUnit.Text) = 0 Then
            txtUnit.Tag = ""
        End If
    End Sub

    Private Sub txtSupp_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)

        If eventArgs.KeyCode = Keys.F2 Then
        End If
    End Sub

    Private Sub Label46_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    ''' <summary>
    ''' CheckedChanged fires both when RBDelFactory becomes checked and when it is unchecked, so
    ''' leaving Factory also refreshes the delivery label.
    ''' </summary>
    Private Sub RBDelFactory_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RBDelFactory.CheckedChanged
        BindDynamicDeliveryLable()
    End Sub

    ''' <summary>
    ''' Checks Factory, then Self, then Others, and the first checked one sets the label. Self also
    ''' fills txtUnit with the company name from gblCompDet. If none is checked, the label keeps its
    ''' text.
    ''' </summary>
    Sub BindDynamicDeliveryLable()
        Dim Result As Boolean
        Result = RBDelFactory.Checked
        If Result = True Then
            lbldynamicdelivery.Text = "Factory"

        Else
            Result = RBDelSelf.Checked
            If Result = True Then
                lbldynamicdelivery.Text = "Self"
                txtUnit.Text = gblCompDet.Company
            Else
                Result = RBDelOthers.Checked
                If Result = True Then
                    lbldynamicdelivery.Text = "Others"
                End If

            End If

        End If
    End Sub
    ''' <summary>
    ''' Same order of checks for billing. Self fills txtbillunit with the company name, and Buyer
    ''' also opens BuyerHelp.
    ''' </summary>
    Sub BindDynamicBillLable()
        Dim Result As Boolean
        Result = RBBillFactory.Checked
        If Result = True Then
            lbldynamicbilling.Text = "Factory"
        Else
            Result = RBBillSelf.Checked
            If Result = True Then
                lbldynamicbilling.Text = "Self"
                txtbillunit.Text = gblCompDet.Company
            Else
                Result = RBBillBuyer.Checked
                If Result = True Then
                    lbldynamicbilling.Text = "Buyer"
                    BuyerHelp()

                Else
                    Result = RBBillOthrs.Checked
                    If Result = True Then
                        lbldynamicbilling.Text = "Others"
                    End If
                End If


            End If

        End If

    End Sub

    ''' <summary>
    ''' The delivery label opens the factory lookup only while Factory delivery is selected.
    ''' </summary>
    Private Sub lbldynamicdelivery_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbldynamicdelivery.Click
        If RBDelFactory.Checked Then
            DelivertoFactoryHelp()
        End If
    End Sub
    ''' <summary>
    ''' Sets only the label text, so the company fill and buyer lookup in BindDynamicBillLable do
    ''' not happen from this handler.
    ''' </summary>
    Private Sub RBBillFactory_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RBBillFactory.CheckedChanged

        If RBBillFactory.Checked = True Then
            Me.lbldynamicbilling.Text = "Factory"
        End If
    End Sub

    ''' <summary>
    ''' Builds an F2 key event and passes it to the vendor KeyDown handler, so a label click and a
    ''' key press take the same path into VendorHelp.
    ''' </summary>
    Private Sub lblvendor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblvendor.Click
        Dim eventT1 As New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)
        txtVendor_KeyDown1(eventSender, eventT1)
    End Sub

    Private Sub txtVendor_KeyDown1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown

        If eventArgs.KeyCode = Keys.F2 Or eventArgs.KeyCode = Keys.Enter Then
            VendorHelp()
        End If
    End Sub

    ''' <summary>
    ''' Passes a made-up F2 key event to txtPoNo_KeyDown1.
    ''' </summary>
    Private Sub lblpono_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblpono.Click
        Dim eventT1 As New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)
        txtPoNo_KeyDown1(eventSender, eventT1)

    End Sub
End Class
