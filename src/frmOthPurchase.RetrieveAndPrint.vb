' Loads a saved purchase order into this form, and handles lookup keys, focus colours,
' financial-year setup and printing. RetreiveHdr copies the first row of table 0 into the header
' controls and the first row of table 2 into the unit fields. LoadGrid writes each row of table 1
' into grdDetails, keeping hidden values in cell tags, and then calls LockGrid. LockGrid reads the
' Received tag of column 5 to mark lines as closed. Print only acts once txtPoNo.Tag holds a
' non-zero order id, and the Activated handler reloads the financial year each time the form is
' activated.
#Region "Imports "
Imports System.Data.SqlClient
#End Region

Partial Public Class frmOthPurchase
    Inherits System.Windows.Forms.Form

#Region "Controls "
#End Region

#Region "Variables Defination "
#End Region

#Region "Procedure:      RetreiveHdr "
    ''' <summary>
    ''' Expects table 0 to be the order header and table 2 the unit row. Any conversion error, such
    ''' as a null field reaching Trim, is swallowed, and every header field after that point keeps
    ''' its previous value.
    ''' </summary>
    Private Sub RetreiveHdr(ByVal Ds As DataSet)
        Dim Ex As Exception

        Try
            ' With an empty header table, the header controls are left exactly as they were.
            If Ds.Tables(0).Rows.Count > 0 Then
                With Ds.Tables(0).Rows(0)
                    txtDetails.Text = Trim(.Item("BDetails"))
                    ' The Approved flag is stored out of sight in the Tag of the details box.
                    txtDetails.Tag = Trim(.Item("Approved"))
                    txtOtherInst.Text = Trim(.Item("MDetails"))
                    txtPortDest.Text = Trim(.Item("PDestination"))
                    txtPortOrigin.Text = Trim(.Item("POrigin"))
                    txtShip1.Text = Trim(.Item("FShip1"))
                    txtShip2.Text = Trim(.Item("FShip2"))
                    cboPayment.Text = Trim(.Item("FPMTBY"))
                    txtDays.Text = Trim(.Item("FTerms"))
                    txtPortTransit.Text = Trim(.Item("FpTransmit"))
                    cboTransport.Text = Trim(.Item("FMode"))
                    txtCurr.Text = Trim(.Item("Curr"))
                    txtTaxAmt.Text = Format(Val(.Item("TaxAmt")), "#0.000")
                    ' Val followed by Format gives four decimals; for example, 1234.5 is shown as
                    ' "1234.5000".
                    txtTotAmt.Text = Format(Val(.Item("TotAmt")), "#0.0000")
                    txtTotamt1.Text = Format(Val(.Item("TotAmt")), "#0.0000")
                    txtnetAmt.Text = Format(Val(.Item("NetAmt")), "#0.0000")
                    txtNetAmt1.Text = Format(Val(.Item("NetAmt")), "#0.0000")
                    txtActNetAmt.Text = Format(Val(.Item("Rndamt")), "#0.0000")
                    txtTaxAmt.Text = Format(Val(.Item("TaxAmt")), "#0.0000")
                    txtDisAmt.Text = Format(Val(.Item("TaxAmt")), "#0.0000")
                    txtRemarks.Text = Trim(.Item("Remarks"))
                    txtCurr.Text = Trim(.Item("Curr"))
                    cboSource.Text = Trim(.Item("Source"))
                    txtExRate.Text = Format(Val(.Item("Exrate")), "#0.00")
                    cboPartShip.Text = Trim(.Item("PartShip"))
                    CboTranShip.Text = Trim(.Item("TranShip"))
                    txtExQty.Text = Trim(.Item("ExcessQty"))
                    ' Only an exact "Y", after trimming, ticks the box; "y", "N" or blank all
                    ' clear it.
                    If Trim(.Item("DrawBack")) = "Y" Then
                        chkDrawBack.Checked = True
                    Else
                        chkDrawBack.Checked = False
                    End If
                    If Trim(.Item("TestRpt")) = "Y" Then
                        chkTestReport.Checked = True
                    Else
                        chkTestReport.Checked = False
                    End If
                    txtETA.Text = Trim(.Item("ETA"))
                    txtETD.Text = Trim(.Item("ETD"))
                    txtSupp.Text = Trim(.Item("ToSupp"))

                End With
            End If
        Catch Ex
        End Try

        ' A separate Try means the unit fields are still tried when the header failed. If table 2
        ' is missing or empty, the error is swallowed and the unit fields are unchanged.
        Try
            With Ds.Tables(2).Rows(0)
                txtUnit.Text = Trim(.Item("UnitName"))
                ' The unit id is kept numerically in the Tag, while the text shows the name.
                txtUnit.Tag = Val(.Item("ToUnit"))
                lblGoods.Tag = Trim(.Item("Type"))

            End With
        Catch Ex
        End Try
    End Sub
#End Region

#Region "Procedure:      LoadGrid "
    Private Sub LoadGrid(ByVal Ds As DataSet)
        Dim Ex As Exception
        Try
            If Ds.Tables(1).Rows.Count > 0 Then
                ' Grid rows 1 to n line up with data rows 0 to n-1. An empty table leaves MaxRows,
                ' and any old rows, as they were.
                grdDetails.MaxRows = Val(Ds.Tables(1).Rows.Count)
                Dim I As Integer
                For I = 0 To Ds.Tables(1).Rows.Count - 1
                    With Ds.Tables(1).Rows(I)
                        ' Every loaded line starts with a 1 in column 1; LockGrid later overwrites
                        ' this with "Close" for received lines.
                        grdDetails.SetText(1, I + 1, Val(1))
                        grdDetails.SetText(2, I + 1, Trim(.Item("TrimID")))                                     'ItemCD
                        grdDetails.SetText(3, I + 1, Trim(.Item("ItemDesc")))                                   'Item Name
                        grdDetails.SetText(4, I + 1, Val(.Item("Stock")))                                       'StockQty
                        grdDetails.SetText(5, I + 1, Val(.Item("nQty")))                                        'Qty
                        grdDetails.SetText(6, I + 1, Trim(.Item("Unit")))
                        grdDetails.SetText(7, I + 1, Format(Val(.Item("nRate")), "#0.0000"))
                        grdDetails.SetText(8, I + 1, Format(Val(.Item("Amt")), "#0.0000"))
                        grdDetails.SetText(ColRemarks, I + 1, Trim(.Item("Remarks")))
                        ' CellTag works on the current cell, so Row and Col must be set first.
                        ' Column 5 holds the received quantity and column 8 the order line number.
                        grdDetails.Row = I + 1
                        grdDetails.Col = 5
                        grdDetails.CellTag = Val(.Item("Received"))                                         'Received
                        grdDetails.Row = I + 1
                        grdDetails.Col = 8
                        grdDetails.CellTag = Val(.Item("POSLNO"))

                    End With
                Next I
            End If
            ' Runs even when table 1 is empty, so locking is then applied to whatever rows the
            ' grid already has.
            LockGrid()
        Catch Ex
        End Try
    End Sub
#End Region

#Region "Procedure:      LockGrid"

    ''' <summary>
    ''' Walks every grid row and turns any line with a received quantity into static text, with
    ''' "Close" shown in blue in column 1.
    ''' </summary>
    Private Sub LockGrid()
        Dim I, J As Integer
        For I = 1 To grdDetails.MaxRows
            grdDetails.Row = I
            grdDetails.Col = 5
            ' Received 0 leaves the line editable; a value such as 12 marks it closed.
            If Val(grdDetails.CellTag) <> 0 Then
                grdDetails.Row = I
                grdDetails.Col = 1
                grdDetails.Text = Trim("Close")
                grdDetails.ForeColor = Color.Blue
                ' Col is reset to J on each pass, so every column gets the static type. The
                ' alignment value 1 for columns 4, 5, 7 and 8 is set again on every pass.
                For J = 1 To grdDetails.MaxCols
                    grdDetails.Row = I
                    grdDetails.Col = J
                    grdDetails.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    grdDetails.Col = 5
                    grdDetails.TypeHAlign = 1
                    grdDetails.Col = 4
                    grdDetails.TypeHAlign = 1
                    grdDetails.Col = 7
                    grdDetails.TypeHAlign = 1
                    grdDetails.Col = 8
                    grdDetails.TypeHAlign = 1
                Next J
            End If

        Next I
    End Sub

#End Region

#Region "TextBox Event Procedures "

#Region "Procedure:      Help """

    Private Sub txtPoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoNo.KeyDown
        ' F2 or Enter in the order-number box opens the same lookup that clicking Label7 opens.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            TrimGenHelp()
        End If
    End Sub

    Private Sub Label7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.Click
        TrimGenHelp()
    End Sub
#End Region

#Region "Procedure:      GotFocus, LostFocus Event Procedures "

    Private Sub txtVendor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.GotFocus
        ' The pale tint marks the focused field; LostFocus sets it back to white.
        txtVendor.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtVendor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.LostFocus
        ' DisposeError is called before the colour is restored, and the same happens on each
        ' LostFocus handler below that calls it.
        Call DisposeError()
        txtVendor.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
#End Region

#Region "Procedure:      GotFocus, LostFocus Event Procedures "

    Private Sub txtPoNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoNo.GotFocus
        txtPoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtPoNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoNo.LostFocus
        Call DisposeError()
        txtPoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
#End Region

#Region "Procedure:      Others Events "
    Private Sub txtPoDT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoDT.LostFocus
        Call DisposeError()
    End Sub

    Private Sub txtCurr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurr.GotFocus
        txtCurr.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub


    Private Sub txtCurr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurr.LostFocus
        txtCurr.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
#End Region

#End Region

#Region "procedure :      Activated"

    Private Sub frmTrimGenPurchase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim tempFinyear As Long

        ' The company's FinYear parameter is passed through CheckFiancialDate; the result decides
        ' which year gets loaded.
        Finyear = gblParameterValue("FinYear", gblCompDet.CompanyId)
        tempFinyear = CheckFiancialDate(Finyear)

        ' With no year loaded yet, it is fetched first, so the comparison below has a FinYear to
        ' read.
        If modCommon.FinYear Is Nothing Then
            GetData.GetFinanceYear(tempFinyear)
            lblYear.Text = "( " & modCommon.FinYear.Description & " )"
            Finyear = tempFinyear
        End If
        ' When the loaded year matches, only the label is refreshed; otherwise the year is fetched
        ' again before the label is updated.
        If tempFinyear - modCommon.FinYear.ID = 0 Then
            Finyear = tempFinyear
            lblYear.Text = "( " & modCommon.FinYear.Description & " )"

        Else
            GetData.GetFinanceYear(tempFinyear)
            lblYear.Text = "( " & modCommon.FinYear.Description & " )"
            Finyear = tempFinyear
        End If


        ' Column 9 is hidden by setting its width to zero, and this is redone on every activation.
        grdDetails.ColWidth(9) = 0
        txtVendor.Focus()
    End Sub
#End Region

#Region "procedure       :      Print"
    Private Sub Print()
        ' A zero Tag means no saved order is loaded, so nothing is printed or reset.
        If Val(txtPoNo.Tag) = 0 Then
            Exit Sub
        Else
            ' Answering No resets the form through init without printing.
            If MsgBox("Do U Want Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                init()
                Exit Sub

            End If
            ' The HTML option is checked first. If neither radio button is checked, nothing is
            ' printed and the form is not reset.
            If RdBtnHTML.Checked = True Then
                htmlReport()
            ElseIf RADCry.Checked = True Then
                OtherPurchaseCrystalPrint(Val(txtPoNo.Tag), Val(lblCompany.Tag), "R")
            End If

            Exit Sub
        End If

    End Sub
#End Region

End Class
