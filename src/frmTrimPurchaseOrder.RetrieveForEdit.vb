' Loads an existing trim purchase order from the web service into this form for editing, and keeps
' the detail grid's totals current while the user edits it. Retrieve_Edit calls TrimPurchaseRet
' and turns the returned XML into a DataSet with GetDataSet. It fills the header controls from
' table 0 and the detail grid from table 1, then calls GetPoTaxDetails. That call depends on
' txtBeforeNetAmount and txtNetAmt having already been filled from the header. blnRet is raised
' while the controls are filled and lowered at the end. The grid event handlers rerun CalcTotal
' after edits and open helper calculations when F2 is pressed.
Imports System.Xml
Imports VB = Microsoft.VisualBasic
Imports io = System.IO

Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#Region " Windows Form Designer generated code "
#End Region
#End Region

    ''' <summary>
    ''' If the retrieval or the XML conversion fails, a message is shown and the sub exits before
    ''' any control or blnRet is touched. Exceptions in the later blocks are caught, so the enable
    ''' and toolbar steps at the end still run.
    ''' </summary>
    Private Sub Retrieve_Edit(ByVal lngPoNo As Long)
        Dim xmlTrimPO As New XmlDocument

        Dim DbaTrimPO As Target.WovenServ.WovenService
        Dim dstTrimPO As DataSet
        Dim dtbCustomerBuyer As DataTable
        Dim strTrimPO As String
        DbaTrimPO = New Target.WovenServ.WovenService
        dstTrimPO = New DataSet


        Try
            ' Table 0 is read as the header (one row) and table 1 as the order lines.
            strTrimPO = DbaTrimPO.TrimPurchaseRet(Val(lngPoNo)).OuterXml
            dstTrimPO = GetDataSet(strTrimPO)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Stays True until the last line of this sub, even when a later block reports an error.
        blnRet = True
        Dim drTrimPO As DataRow
        Dim drTrimPODet As DataRow
        Dim drTrimPOTotal As DataRow
        Dim lngRow As Long
        Dim Cnt As Long
        Dim dblTemp As Double

        Try
            ' An empty header table leaves the header controls as they were. An exception part-way
            ' leaves the remaining header fields unfilled, but the detail block below still runs.
            If dstTrimPO.Tables(0).Rows.Count > 0 Then
                drTrimPO = dstTrimPO.Tables(0).Rows(0)

                txtDetails.Text = Trim(drTrimPO("BDetails"))
                txtOtherInst.Text = Trim(drTrimPO("MDetails"))
                txtPortDest.Text = Trim(drTrimPO("PDestination"))
                txtPortOrigin.Text = Trim(drTrimPO("POrigin"))
                txtShip1.Text = Trim(drTrimPO("FShip1"))
                txtShip2.Text = Trim(drTrimPO("FShip2"))
                cboPayment.Text = Trim(drTrimPO("FPMTBY"))
                txtDays.Text = Trim(drTrimPO("FTerms"))
                txtPortTransit.Text = Trim(drTrimPO("FpTransmit"))
                cboTransport.Text = Trim(drTrimPO("FMode"))
                ' Shown to 4 decimals. GetPoTaxDetails reads this box back as the pre-tax amount.
                txtBeforeNetAmount.Text = GetNumber(Val(drTrimPO("TotAmt")), 4)
                cboPlus.Text = Trim(drTrimPO("AdjCap"))
                ' A zero adjustment leaves txtPlus unchanged rather than writing 0 into it.
                If Val(drTrimPO("AdjAmt")) <> 0 Then
                    txtPlus.Text = GetNumber(drTrimPO("AdjAmt"), 2)
                End If
                txtNetAmt.Text = GetNumber(drTrimPO("NetAmt"), 4)
                txtRemarks.Text = Trim(drTrimPO("Remarks"))
                cboPartShip.Text = Trim(drTrimPO("PartShip"))
                CboTranShip.Text = Trim(drTrimPO("TranShip"))
                txtExQty.Text = Trim(drTrimPO("ExcessQty"))
                ' The Tag carries the Approved flag next to the excess quantity shown in the Text.
                txtExQty.Tag = Trim(drTrimPO("Approved"))


                ' Only an exact "Y" after trimming checks the box; any other value, including "y",
                ' clears it.
                If Trim(drTrimPO("DrawBack")) = "Y" Then
                    chkDrawBack.Checked = True
                Else
                    chkDrawBack.Checked = False
                End If
                If Trim(drTrimPO("TestRpt")) = "Y" Then
                    chkTestReport.Checked = True
                Else
                    chkTestReport.Checked = False
                End If
                txtETA.Text = Trim(drTrimPO("ETA"))
                txtETD.Text = Trim(drTrimPO("ETD"))
                txtUnit.Text = Trim(drTrimPO("UnitName"))
                txtUnit.Tag = Val(drTrimPO("ToUnit"))
                lblGoods.Tag = Trim(drTrimPO("Type"))
                txtProcPoNo.Text = Trim(drTrimPO("ProcPurNo"))
                txtProcPoNo.Tag = Val(drTrimPO("ProcPoNo"))
                ' For example, 1.5 is shown as "1.50".
                txtExRate.Text = Format$(Val(drTrimPO("ExRate")), "#0.00")
                cboProcess.Text = Trim(drTrimPO("Process"))
                txtSupp.Text = Trim(drTrimPO("ToSupp"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

        Try
            If dstTrimPO.Tables(1).Rows.Count > 0 Then
                ' Grid rows are 1-based, so DataRow n is written to grid row n + 1, and MaxRows
                ' equals the number of lines.
                grdDetails.MaxRows = dstTrimPO.Tables(1).Rows.Count
                For lngRow = 0 To dstTrimPO.Tables(1).Rows.Count - 1
                    drTrimPODet = dstTrimPO.Tables(1).Rows(lngRow)

                    grdDetails.Row = lngRow + 1

                    ' Column 1 gets value 1 on every loaded row, and its tag holds the row's
                    ' BudgetFlag.
                    grdDetails.Col = 1
                    grdDetails.Value = 1
                    grdDetails.CellTag = Trim(drTrimPODet("BudgetFlag"))

                    grdDetails.Col = 2
                    grdDetails.Text = Val(drTrimPODet("IpoNo"))
                    grdDetails.CellTag = Val(drTrimPODet("PoSlNo"))

                    grdDetails.Col = 3
                    grdDetails.Text = Trim(drTrimPODet("OrderNo"))
                    grdDetails.CellTag = Trim(drTrimPODet("OrderId"))
                    grdDetails.Col = 4
                    grdDetails.Text = Trim(drTrimPODet("Style"))
                    grdDetails.CellTag = Trim(drTrimPODet("SpNo"))

                    grdDetails.Col = 5
                    ' The code column shows ItemCode/UserCode, and its tag keeps TrimId.
                    grdDetails.Text = Trim(drTrimPODet("ItemCode")) & "/" & Trim(drTrimPODet("UserCode"))
                    grdDetails.CellTag = Trim(drTrimPODet("TrimId"))

                    grdDetails.Col = 6
                    grdDetails.Text = Trim(drTrimPODet("ItemType"))
                    grdDetails.CellTag = Trim(drTrimPODet("StockReq"))

                    grdDetails.Col = 7 'ItemDesc
                    grdDetails.Text = Trim(drTrimPODet("ItemDesc"))

                    grdDetails.Col = 8
                    grdDetails.Text = Trim(drTrimPODet("Content"))

                    grdDetails.Col = ColRemarks
                    grdDetails.Text = Trim(drTrimPODet("Remarks"))

                    grdDetails.Col = 9
                    grdDetails.Text = Trim(drTrimPODet("ItColor")) & "/" & Trim(drTrimPODet("GrColor"))
                    grdDetails.CellTag = Trim(drTrimPODet("GrColor"))

                    grdDetails.Col = COLSIZE
                    grdDetails.Text = Trim(drTrimPODet("ItSize")) & "/" & Trim(drTrimPODet("GrSize"))
                    grdDetails.CellTag = Trim(drTrimPODet("GrSize"))

                    grdDetails.Col = COLITSTYLE
                    grdDetails.Text = Trim(drTrimPODet("ItStyle"))
                    grdDetails.CellTag = Val(drTrimPODet("FstConvQty"))

                    grdDetails.Col = COLSTOCK
                    grdDetails.Text = GetNumber(drTrimPODet("NetStock"), 2)
                    grdDetails.CellTag = Trim(drTrimPODet("FstUnit"))

                    grdDetails.Col = COLESTQTY
                    grdDetails.Text = GetNumber(drTrimPODet("Est"), 2)
                    grdDetails.CellTag = Val(drTrimPODet("FstActQty"))

                    grdDetails.Col = COLALLOW
                    grdDetails.Text = GetNumber(drTrimPODet("Allow"), 2)
                    grdDetails.CellTag = Val(drTrimPODet("SndConvQty"))

                    ' Total quantity is Est plus Allow percent of Est, rounded to 2 places. For
                    ' example, Est 200 with Allow 5 gives 200*5/100 = "10.00", so the total is
                    ' 210.00. When Allow is zero, the total is Est.
                    grdDetails.Col = COLTOTQTY
                    dblTemp = 0
                    If Val(drTrimPODet("Allow")) <> 0 Then
                        dblTemp = Format$(Val(drTrimPODet("Est")) * Val(drTrimPODet("Allow")) / 100, "#0.00")
                    End If
                    dblTemp = GetNumber(Val(drTrimPODet("Est")) + Val(dblTemp), 2)
                    grdDetails.Text = GetNumber(dblTemp, 2)

                    grdDetails.Col = 16 'PO Qty
                    grdDetails.Text = GetNumber(drTrimPODet("PoQty"), 2)

                    grdDetails.Col = COLUNIT
                    grdDetails.Text = Trim(drTrimPODet("Unit"))
                    ' This Tag belongs to the whole grid, not the cell, so after the loop it holds
                    ' the last row's ActConvQty.
                    grdDetails.Tag = Val(drTrimPODet("ActConvQty"))

                    grdDetails.Col = COLRATE
                    grdDetails.Text = GetNumber(drTrimPODet("Rate"), 4)
                    ' The rate cell is tagged "Y" only when FstActQty is nonzero. Otherwise its
                    ' tag is left as it was.
                    If Val(drTrimPODet("FstActQty")) <> 0 Then
                        grdDetails.CellTag = "Y" 'change rate permitted
                    End If

                    grdDetails.Col = COLAMT
                    grdDetails.Text = GetNumber(drTrimPODet("Amount"), 4)

                    grdDetails.Col = COLReqDt
                    ' A date of "01/01/1900" is treated as no required date and shown blank.
                    If Trim(drTrimPODet("SDelDt")) = "01/01/1900" Then
                        grdDetails.Text = ""
                    Else
                        grdDetails.Text = Trim(drTrimPODet("SDelDt"))
                    End If

                    ' These assignments repeat the tags set above for column 2, COLITSTYLE,
                    ' COLSTOCK, COLESTQTY and COLALLOW. Only the tags for COLTOTQTY (SndUnit), PO
                    ' Qty (SndActQty) and COLAMT (PoSlNo) are set for the first time here.
                    grdDetails.Col = 2 'PoSlNo
                    grdDetails.CellTag = Val(drTrimPODet("PoSlNo"))
                    grdDetails.Col = COLITSTYLE
                    grdDetails.CellTag = Val(drTrimPODet("FstConvQty"))
                    grdDetails.Col = COLSTOCK
                    grdDetails.CellTag = Trim(drTrimPODet("FstUnit"))
                    grdDetails.Col = COLESTQTY
                    grdDetails.CellTag = Val(drTrimPODet("FstActQty"))
                    grdDetails.Col = COLALLOW
                    grdDetails.CellTag = Val(drTrimPODet("SndConvQty"))
                    grdDetails.Col = COLTOTQTY
                    grdDetails.CellTag = Trim(drTrimPODet("SndUnit"))
                    grdDetails.Col = 16 'PO Qty
                    grdDetails.CellTag = Val(drTrimPODet("SndActQty"))
                    grdDetails.Col = COLAMT
                    grdDetails.CellTag = Val(drTrimPODet("PoSlNo"))
                    ' Any line with a nonzero Received quantity has its 1-based grid row passed to
                    ' ChangeAllCell.
                    If Val(drTrimPODet("Received")) <> 0 Then
                        Call ChangeAllCell(lngRow + 1)
                    End If
                Next
                ' With OptFabric checked, the buyer, order, style and IPO fields come only from
                ' the first order line.
                If OptFabric.Checked = True Then
                    drTrimPOTotal = dstTrimPO.Tables(1).Rows(0)
                    txtBuyer.Text = Trim(drTrimPOTotal("Buyer"))
                    txtBuyer.Tag = Val(drTrimPOTotal("BuyerID"))
                    txtOrderNo.Text = Trim(drTrimPOTotal("OrderNo"))
                    txtOrderNo.Tag = Val(drTrimPOTotal("OrderID"))
                    txtStyle.Text = Trim(drTrimPOTotal("Style")) & "/" & Trim(drTrimPOTotal("ArtNo"))
                    txtIpoNo.Text = Val(drTrimPOTotal("IpoNo"))
                End If
                ' Taxes are loaded only when there are order lines. Totals computed there use the
                ' header amounts filled earlier.
                GetPoTaxDetails(lngPoNo)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
        ' Puts the form in edit/delete mode with head and detail entry disabled, and hides toolbar
        ' button 8.
        Ena_Det(False)
        Ena_Head(False)
        ToolbarWhenEditOrDelete(tbrGeneral)
        tbrGeneral.Buttons(8).Visible = False
        blnRet = False
    End Sub

    ''' <summary>
    ''' Looks up the bank name and ID for the order whose number is in txtPoNo.Tag by joining the
    ''' order header to tblGenMst on BankID. The number goes into the SQL through Val, so only its
    ''' numeric value is inserted.
    ''' </summary>
    Private Sub RetBank()
        Dim WebSvc As Target.WovenServ.WovenService
        Dim dstRet As DataSet

        Dim strRet As String
        Dim strQry As String

        WebSvc = New Target.WovenServ.WovenService
        dstRet = New DataSet

        Try
            strQry = "Select AccName as Bank,AccID as BankID " & _
                          "from tblTrimPurhdr B,tblGenMst G " & _
                          "Where B.BankID = g.AccID And B.PoNo=" & Val(txtPoNo.Tag)

            strRet = WebSvc.ExecuteQuery(Trim(strQry)).OuterXml
            dstRet = GetDataSet(strRet)
            ' When no row comes back, the empty catch leaves txtBank unchanged and shows nothing.
            Try
                txtBank.Text = Trim(dstRet.Tables(0).Rows(0).Item("Bank"))
                txtBank.Tag = Val(dstRet.Tables(0).Rows(0).Item("BankID"))
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Fills grdTaxDtl with one row per tax line, each holding two name/percent/amount sets, and
    ''' sums both amounts into the tax and net totals.
    ''' </summary>
    Private Sub GetPoTaxDetails(ByVal lngPoNo As Long)
        Dim strRet As String
        Dim dblAmt As Double
        Dim WebSvc As Target.WovenServ.WovenService = New Target.WovenServ.WovenService
        Dim dstRet As New DataSet
        Try
            strRet = WebSvc.PoTaxDetRet(lngPoNo).OuterXml
            dstRet = GetDataSet(strRet)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        ' A DataSet with errors shows nothing and leaves the tax grid and totals unchanged.
        If dstRet.HasErrors Then
        Else
            If dstRet.Tables.Count = 0 Then Exit Sub
            If dstRet.Tables(0).Rows.Count = 0 Then Exit Sub
            Dim lngCnt As Long
            Dim dtrDet As DataRow
            For lngCnt = 0 To dstRet.Tables(0).Rows.Count - 1
                ' Reset on every pass to the line count plus 10, which leaves 10 spare rows below
                ' the loaded ones.
                grdTaxDtl.MaxRows = dstRet.Tables(0).Rows.Count + 10
                dtrDet = dstRet.Tables(0).Rows(lngCnt)
                grdTaxDtl.Row = lngCnt + 1
                grdTaxDtl.Col = 1
                grdTaxDtl.Value = 1
                grdTaxDtl.Col = 4
                grdTaxDtl.Text = GetNumber(Val(dtrDet("TaxAmt1")), 2)
                grdTaxDtl.Col = 7
                grdTaxDtl.Text = GetNumber(Val(dtrDet("TaxAmt2")), 2)
                grdTaxDtl.Col = 3
                grdTaxDtl.Text = GetNumber(Val(dtrDet("TaxPer1")), 2)
                grdTaxDtl.Col = 6
                grdTaxDtl.Text = GetNumber(Val(dtrDet("TaxPer2")), 2)
                grdTaxDtl.Col = 2
                grdTaxDtl.Text = Trim(dtrDet("TaxName1"))
                grdTaxDtl.Col = 5
                grdTaxDtl.Text = Trim(dtrDet("TaxName2"))
                ' Each row's two amounts are summed and rounded before being added. For example,
                ' rows (10, 5) and (2.5, 0) give a tax total of 17.50.
                dblAmt = dblAmt + GetNumber((Val(dtrDet("TaxAmt1")) + Val(dtrDet("TaxAmt2"))), 2)
                dtrDet = Nothing
            Next
            txtTaxTotal.Text = GetNumber(dblAmt, 2)
            ' The net total is the tax total plus the pre-tax amount; for example, 17.50 +
            ' 1000.0000 gives 1017.50. The caption is taken from txtNetAmt, not from this net
            ' total.
            txtNetTotal.Text = GetNumber(Val(dblAmt) + Val(txtBeforeNetAmount.Text), 2)
            lblNetCaption.Text = GetNumber(Val(txtNetAmt.Text), 2)
        End If


    End Sub

    Private Sub grdDetails_Advance(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdDetails.Advance

    End Sub

    ''' <summary>
    ''' Any cell edit reruns CalcTotal, and so does leaving the grid (below), so the totals follow
    ''' the grid contents.
    ''' </summary>
    Private Sub grdDetails_Change(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdDetails.Change
        Call CalcTotal()

    End Sub

    Private Sub grdDetails_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDetails.LostFocus
        Call CalcTotal()
    End Sub

    Private Sub grdDetails_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        Dim Ret As Integer
        ' 113 is the F2 key code. In the PO Qty column (16) it runs ConvertCalc for the active
        ' row. In the rate column it runs BudgetRate and shows the cost panel.
        If e.keyCode = 113 Then
            With grdDetails
                Select Case .ActiveCol
                    Case 16
                        Call ConvertCalc(Val(.ActiveRow))
                    Case COLRATE
                        Call BudgetRate(Val(.ActiveRow))
                        grpCostPnl.Visible = True
                End Select
            End With
        End If
        ' Every key, F2 included, is passed on to the form's KeyDown handler. The new KeyEventArgs
        ' is built from the key code alone, so modifier state is not carried over.
        frmTrimPurchaseOrder_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(e.keyCode))
    End Sub
End Class
