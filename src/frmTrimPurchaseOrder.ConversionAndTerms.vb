' Handles the trim purchase order form's rate lookups, unit-conversion panels, line totals and the
' terms-and-conditions fields. The cost and budget-rate lookups go through the same path: they
' call the WovenService web service, turn its XML into a DataSet and copy the rows into the
' grdRate grid. Line amounts in grdDetails are rebuilt by CalcTotal, which rounds through
' GetNumber and then derives the net figures. Other handlers key off shared form state: grdDetails
' cell tags hold conversion data, GRPOrder.Tag chooses the add action, cboSource switches shipping
' fields on or off, and gblCostDt holds cost rows between loading and display.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the budget rates for one detail row in the cost panel, using the product id from
    ''' column 2 and the style from column 4 of that row. The service is called with the fixed type
    ''' "T". Each returned row fills one grdRate row. ItemID is kept as the tag of column 1 and
    ''' Style as the tag of column 3, so later code can read them without showing them.
    ''' </summary>
    Private Sub BudgetRate(ByVal lngrow As Int64)
        Dim iRate As Int64
        Dim lngPrdId As Int64
        Dim dtrStock As DataRow
        Dim dtsStock As DataSet
        Dim dtbStock As DataTable
        Dim strQry As String
        Dim strStyle As String
        Dim domItem As New XmlDocument
        Dim wovenXML As WovenServ.WovenService
        wovenXML = New WovenServ.WovenService
        dtsStock = New DataSet
        ' Setting Row first moves the grid to the requested line, and ActiveRow is read back from
        ' it so that SelRow and the reads below refer to the same row.
        grdDetails.Row = lngrow
        SelRow = grdDetails.ActiveRow
        With grdDetails
            Try
                grdDetails.Row = grdDetails.ActiveRow
                grdDetails.Col = 2
                lngPrdId = Val(grdDetails.Text)
                grdDetails.Col = 4
                strStyle = Trim(grdDetails.Text)
                Dim strXML As String = wovenXML.KBudgetRate(lngPrdId, strStyle, "T").OuterXml
                Dim oXMLDom As XmlDocument
                oXMLDom = New XmlDocument
                oXMLDom.LoadXml(strXML)
                dtsStock = cnvtToDs(oXMLDom)
            Catch ex As Exception
                ' Any failure while calling the service or parsing its XML hides the cost panel
                ' and is reported.
                grpCostPnl.Visible = False
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
        End With

        ' A DataSet with no tables throws on Tables(0). The exception is caught here and shown as
        ' a message, and the panel's visibility stays as it was.
        Try
            If dtsStock.Tables(0).Rows.Count <> 0 Then
                ' The rate grid is resized to exactly the number of returned rows, so rows from an
                ' earlier lookup do not remain below the new ones.
                grdRate.MaxRows = dtsStock.Tables(0).Rows.Count
                grpCostPnl.Visible = True
                For iRate = 0 To dtsStock.Tables(0).Rows.Count - 1
                    dtrStock = dtsStock.Tables(0).Rows(iRate)
                    grdRate.SetText(1, iRate + 1, Trim(CStr(dtrStock("itemType"))))
                    grdRate.Row = iRate + 1
                    grdRate.Col = 1
                    grdRate.CellTag = Val(dtrStock("ItemID"))
                    grdRate.SetText(3, iRate + 1, Trim(CStr(dtrStock("Content"))))
                    grdRate.Row = iRate + 1
                    grdRate.Col = 3
                    grdRate.CellTag = Trim(CStr(dtrStock("Style")))
                    grdRate.SetText(2, iRate + 1, Trim(CStr(dtrStock("ItemDesc"))))
                    grdRate.SetText(4, iRate + 1, Trim(CStr(dtrStock("ITColor"))))
                    grdRate.SetText(5, iRate + 1, Trim(CStr(dtrStock("ITSize"))))
                    grdRate.SetText(6, iRate + 1, Trim(CStr(dtrStock("ItStyle"))))
                    ' Rate is shown with four decimals, for example 1.5 becomes "1.5000".
                    grdRate.SetText(7, iRate + 1, Format(Val(dtrStock("Rate")), "#0.0000"))
                Next
            Else
                grpCostPnl.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub
#Region "Convert Level"
    ''' <summary>
    ''' Fills the first-level conversion boxes from one grdDetails row. The estimate, stock,
    ''' allowance and total quantities always come from the cell text. Saved unit details, which are
    ''' kept in the cell tags of those columns, are loaded only when the rate cell is not blank.
    ''' </summary>
    Private Sub FirstLevelConvertFrom(ByVal lngActRow As Int64)
        With grdDetails
            .Col = 6
            Call Convert_First(True)
            Call Clear_First()
            .Row = lngActRow
            .Col = COLESTQTY
            Me.txtEstimate.Text = Val(.Text)
            ' The row number is stored in the estimate box's Tag, so the panel keeps track of
            ' which grid line it was opened for.
            Me.txtEstimate.Tag = Val(lngActRow)
            .Col = COLSTOCK
            Me.txtNetStock.Text = Val(.Text)
            .Col = COLALLOW
            Me.txtAllow.Text = Val(.Text)
            .Col = COLTOTQTY
            Me.txtTotalQty.Text = Val(.Text)
            .Col = COLRATE
            ' A blank rate is treated as a line with no saved conversion, and the unit fields are
            ' left as Clear_First set them.
            If Trim(.Text) <> "" Then
                .Col = COLITSTYLE
                Me.txtFstPer.Text = Val(.CellTag)
                .Col = COLSTOCK
                Me.cboFstUnit.Text = Trim(.CellTag)
                .Col = COLESTQTY
                Me.txtFstQty.Text = Val(.CellTag)
                .Col = 16
                Me.txtFstPoQty.Text = Val(.Text)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Does the same for the two-level conversion panel. It also reads the second unit's
    ''' percentage, unit and quantity from the tags of the allowance, total and column 16 cells.
    ''' Column 16's text is the PO quantity, while its tag holds the second converted quantity.
    ''' </summary>
    Private Sub SecondLevelConvertFrom(ByVal lngActRow As Int64)
        With grdDetails
            .Row = lngActRow
            .Col = 6
            Call Convert_Sec(True)
            Call Clear_Second()
            .Col = COLESTQTY
            Me.txtSndEst.Text = Val(.Text)
            Me.txtSndEst.Tag = Val(lngActRow)
            .Col = COLSTOCK
            Me.txtSndStock.Text = Val(.Text)
            .Col = COLALLOW
            Me.txtSndAllow.Text = Val(.Text)
            .Col = COLTOTQTY
            Me.txtSndTotalQty.Text = Val(.Text)
            .Col = COLRATE
            If Trim(.Text) <> "" Then
                .Col = COLITSTYLE
                Me.txtFstUnitPer.Text = Val(.CellTag)
                .Col = COLSTOCK
                Me.cboFstUnitPer.Text = Trim(.CellTag)
                .Col = COLESTQTY
                Me.txtFstConvQty.Text = Val(.CellTag)
                .Col = COLALLOW
                Me.txtSndUnitPer.Text = Val(.CellTag)
                .Col = COLTOTQTY
                Me.cboSndUnitPer.Text = Trim(.CellTag)
                .Col = 16
                Me.txtSndConvQty.Text = Val(.CellTag)
                .Col = 16
                Me.txtConvPoQty.Text = Val(.Text)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Chooses the conversion panel from the tag of column 6 on the given row. "F" opens the
    ''' first-level panel and "S" opens the second-level panel. "O", and any other tag value, leaves
    ''' both panels untouched.
    ''' </summary>
    Private Sub ConvertCalc(ByVal lngActRow As Int64)
        Dim strConvFrom As String
        With grdDetails
            .Row = lngActRow
            .Col = 6
            strConvFrom = Trim(.CellTag)
            Select Case strConvFrom
                Case "O"
                Case "F"
                    Call FirstLevelConvertFrom(lngActRow)
                Case "S"
                    Call SecondLevelConvertFrom(lngActRow)
            End Select
        End With
    End Sub

#End Region
    ''' <summary>
    ''' Recomputes every line's total quantity and amount, then the net total. Example: an estimate
    ''' of 100 with a 5% allowance gives 5.00 extra and a total of 105.00. With a rate of 2.5 and a
    ''' PO quantity of 105 in column 16, the amount is 262.5000, and that amount is added to the net
    ''' total. The PO quantity, not the computed total, drives the amount.
    ''' </summary>
    Private Sub CalcTotal()
        Dim dblNetTot As Double
        Dim dblFstQty, dblSndPer, dblSndQty, dblSndAmt As Double
        Dim dblRate, dblPoQty As Double
        Dim iRow As Integer
        Dim intMaxRows As Integer
        Dim FieldVL As Double

        ' blnRet set to True stops the whole recalculation.
        If blnRet = True Then Exit Sub
        With grdDetails
            dblNetTot = 0
            For iRow = 1 To grdDetails.MaxRows
                .Row = iRow
                .Col = 1
                ' Only lines with a nonzero value or the word "Closed" in column 1 are counted.
                ' Other lines keep their old total and amount text.
                If Val(.Text) <> 0 Or Trim(.Text) = "Closed" Then
                    .Col = COLESTQTY
                    dblFstQty = Val(.Text)
                    .Col = COLALLOW
                    dblSndPer = Val(.Text)
                    .Col = COLTOTQTY
                    dblSndQty = Val(.Text)
                    ' A zero or blank allowance makes the total equal the estimate, so no extra
                    ' quantity is added.
                    If Val(dblSndPer) <> 0 Then
                        dblSndPer = Format((dblFstQty * dblSndPer) / 100, "#0.00")
                        dblSndQty = Format(dblFstQty + dblSndPer, "#0.000")
                    Else
                        dblSndQty = dblFstQty
                    End If
                    .Col = COLTOTQTY
                    .Text = Format(Val(dblSndQty), "#0.00")
                    .Col = COLRATE
                    dblRate = Val(.Text)
                    .Col = 16
                    dblPoQty = Val(.Text)
                    ' When the rate or the PO quantity is zero, the amount cell is not rewritten
                    ' and the line adds nothing to the net total.
                    If Val(dblPoQty) <> 0 And Val(dblRate) <> 0 Then
                        .Col = COLAMT
                        .Text = Format((Val(dblRate) * Val(dblPoQty)), "#0.0000")
                        ' The running total is built from amounts rounded to four decimals by
                        ' GetNumber. Because of that, the sum matches the four-decimal figures
                        ' shown in the amount column.
                        FieldVL = GetNumber((Val(dblRate) * Val(dblPoQty)), 4) 'cedVl
                        dblNetTot = dblNetTot + FieldVL
                    End If
                End If
            Next

            txtBeforeNetAmount.Text = GetNumber(dblNetTot)
            ' txtNetTotal is read only after Calculate_TaxTotal returns, so the net amount uses
            ' whatever value that call leaves in it.
            Calculate_TaxTotal()
            ' Any cboPlus text other than "+" subtracts txtPlus from the total instead of adding
            ' it.
            If cboPlus.Text = "+" Then
                txtNetAmt.Text = GetNumber(Val(txtNetTotal.Text) + Val(txtPlus.Text), 4) 'ver
            Else
                txtNetAmt.Text = GetNumber(Val(txtNetTotal.Text) - Val(txtPlus.Text), 4) 'ver 
            End If
            lblNetCaption.Text = GetNumber(CDbl(txtNetAmt.Text))
        End With

    End Sub

    ''' <summary>
    ''' Rounds a value to intDec decimals, two by default. It formats the value with the en-US "N"
    ''' pattern and parses the text back. For example, 1234.5678 with 2 decimals becomes "1,234.57"
    ''' and then 1234.57. The group commas are accepted on parsing because Double.Parse with a
    ''' format provider allows thousands separators. The fixed culture keeps the result the same
    ''' whatever the machine's regional settings are.
    ''' </summary>
    Function GetNumber(ByVal dblTot As Double, Optional ByVal intDec As Int16 = 2) As Double
        Dim numberProvider As Globalization.NumberFormatInfo
        ' Create a CultureInfo instance.
        Dim englishCulture As New System.Globalization.CultureInfo("en-Us", False)
        ' Retrieve number format information from CultureInfo instance.
        numberProvider = englishCulture.NumberFormat
        numberProvider.NumberDecimalDigits = intDec

        Return Double.Parse(dblTot.ToString("N", numberProvider), numberProvider)
    End Function

#Region "EnaTermsAndCond()"
    ''' <summary>
    ''' Turns the import shipping and banking fields on or off based on the source. "Local" disables
    ''' them, sets the exchange rate to 0 and fixes the currency at INR. Any other text enables
    ''' them, but leaves the currency and exchange rate values as they were. Details, days and
    ''' transport stay enabled either way.
    ''' </summary>
    Private Sub EnaTermsAndCond()
        If Me.cboSource.Text = "Local" Then
            Me.txtShip1.Enabled = False
            Me.txtShip2.Enabled = False
            Me.txtPortOrigin.Enabled = False
            Me.txtPortDest.Enabled = False
            Me.txtPortTransit.Enabled = False
            Me.txtOtherInst.Enabled = False
            Me.txtDetails.Enabled = True
            Me.txtDays.Enabled = True
            Me.cboTransport.Enabled = True
            Me.txtExRate.Enabled = False
            Me.txtOtherInst.Enabled = False

            Me.txtExRate.Text = Val(0)
            Me.txtETA.Enabled = False
            Me.txtETD.Enabled = False
            Me.txtBank.Enabled = False
            Me.txtBank.Enabled = False
            Me.txtExQty.Enabled = False
            Me.cboPartShip.Enabled = False
            Me.CboTranShip.Enabled = False
            Me.chkDrawBack.Enabled = False
            Me.chkTestReport.Enabled = False
            Me.Label8.Enabled = False
            Me.txtCurr.Enabled = False
            Me.txtCurr.Text = "INR"
        Else
            Me.txtShip1.Enabled = True
            Me.txtShip2.Enabled = True
            Me.txtPortOrigin.Enabled = True
            Me.txtPortDest.Enabled = True
            Me.txtPortTransit.Enabled = True
            Me.txtDetails.Enabled = True
            Me.txtDays.Enabled = True
            Me.cboTransport.Enabled = True
            Me.txtOtherInst.Enabled = True
            Me.txtExRate.Enabled = True
            Me.txtOtherInst.Enabled = True

            Me.txtETA.Enabled = True
            Me.txtETD.Enabled = True
            Me.txtBank.Enabled = True
            Me.txtBank.Enabled = True
            Me.txtExQty.Enabled = True
            Me.cboPartShip.Enabled = True
            Me.CboTranShip.Enabled = True
            Me.chkDrawBack.Enabled = True
            Me.chkTestReport.Enabled = True
            Me.Label8.Enabled = True
            Me.txtCurr.Enabled = True
        End If

    End Sub
#End Region

    Private Sub cboSource_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSource.Click
        '==============================================================
        '   To ENABLE Terms and condition Detils
        '==============================================================
        Call EnaTermsAndCond()
    End Sub

    ''' <summary>
    ''' Rerunning the same check when the mouse leaves keeps the fields in line with text that
    ''' changed without a click or a new selection.
    ''' </summary>
    Private Sub cboSource_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSource.MouseLeave
        '==============================================================
        '   To ENABLE Terms and condition Detils
        '==============================================================
        Call EnaTermsAndCond()
    End Sub

    Private Sub cboSource_SelectedValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSource.SelectedValueChanged
        '==============================================================
        '   To ENABLE Terms and condition Detils
        '==============================================================
        Call EnaTermsAndCond()
    End Sub

    ''' <summary>
    ''' Enter moves focus through the shipping fields in this order: port of origin, ship 2, ship 1,
    ''' port of transit, port of destination, other instructions. Each step happens only if the
    ''' target is enabled. If it is disabled, focus stays where it is.
    ''' </summary>
    Private Sub txtPortOrigin_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtPortOrigin.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Me.txtShip2.Enabled = True Then Me.txtShip2.Focus()
        End If
    End Sub

    Private Sub txtShip1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtShip1.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Me.txtPortTransit.Enabled = True Then Me.txtPortTransit.Focus()
        End If
    End Sub

    Private Sub txtShip2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtShip2.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Me.txtShip1.Enabled = True Then Me.txtShip1.Focus()
        End If
    End Sub

    Private Sub txtPortTransit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtPortTransit.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Me.txtPortDest.Enabled = True Then Me.txtPortDest.Focus()
        End If
    End Sub

    Private Sub txtPortDest_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtPortDest.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Me.txtOtherInst.Enabled = True Then Me.txtOtherInst.Focus()
        End If
    End Sub

    Private Sub txtOtherInst_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtOtherInst.KeyDown
        ' This field needs Alt+Enter, so a plain Enter is left to the text box. The jump to
        ' remarks does not check whether remarks is enabled.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter And eventArgs.Alt Then
            Me.txtRemarks.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Continues the Enter chain from days to transport and on to details, again only into enabled
    ''' controls.
    ''' </summary>
    Private Sub txtDays_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Me.cboTransport.Enabled = True Then Me.cboTransport.Focus()
        End If
    End Sub

    Private Sub cboTransport_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboTransport.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Me.txtDetails.Enabled = True Then Me.txtDetails.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs the add action that matches GRPOrder.Tag once at least one order row is ticked. The tag
    ''' values are "Combined", "SelItem" and "FixRate". Combine(False) runs afterwards in every
    ''' case, including an unknown tag. Nothing at all happens when validation fails.
    ''' </summary>
    Private Sub CmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdAdd.Click
        If valid_ToAdd() = False Then Exit Sub
        If GRPOrder.Tag = "Combined" Then
            Call SetDetails()
        ElseIf GRPOrder.Tag = "SelItem" Then
            Call LoadItemDetails(Trim(CmdAdd.Tag))
        ElseIf GRPOrder.Tag = "FixRate" Then
            Call PostRate()
        End If
        Call Combine(False)
    End Sub
    ''' <summary>
    ''' Returns True as soon as any grdOrder row has 1 in column 1. If the grid is empty or no row
    ''' is ticked, it returns False and shows the message.
    ''' </summary>
    Private Function valid_ToAdd() As Boolean
        Dim iLoop As Integer
        With grdOrder
            For iLoop = 1 To grdOrder.MaxRows
                grdOrder.Row = iLoop
                grdOrder.Col = 1
                If Val(grdOrder.Text) = 1 Then
                    valid_ToAdd = True
                    Exit For
                Else
                    valid_ToAdd = False
                End If
            Next
        End With
        If valid_ToAdd = True Then Exit Function
        MsgBox("Please Select Atleast One Detail to Add", MsgBoxStyle.Critical, Me.Text)
        Exit Function

    End Function

    Private Sub CmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdClose.Click
        Call Combine(False)
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons, and only fires a button that is visible. F2 checks
    ''' both button 0 and button 8, so when both are visible it raises two clicks in that order.
    ''' </summary>
    Private Sub frmTrimPurchaseOrder_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            If tbrGeneral.Buttons(0).Visible = True Then Call tbrGeneral_ButtonClick(eventSender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0)))
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F3 Then
            If tbrGeneral.Buttons(1).Visible = True Then Call tbrGeneral_ButtonClick(eventSender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1)))
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
            If tbrGeneral.Buttons(5).Visible = True Then Call tbrGeneral_ButtonClick(eventSender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5)))
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F6 Then
            If tbrGeneral.Buttons(2).Visible = True Then Call tbrGeneral_ButtonClick(eventSender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2)))
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F8 Then
            If tbrGeneral.Buttons(7).Visible = True Then Call tbrGeneral_ButtonClick(eventSender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7)))
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F9 Then
            If tbrGeneral.Buttons(4).Visible = True Then Call tbrGeneral_ButtonClick(eventSender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4)))
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            If tbrGeneral.Buttons(8).Visible = True Then Call tbrGeneral_ButtonClick(eventSender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8)))
        End If
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F7 Then
            If tbrGeneral.Buttons(9).Visible = True Then Call tbrGeneral_ButtonClick(eventSender, New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9)))
        End If
    End Sub

    ''' <summary>
    ''' Sets the column names and types of gblCostDt. This must run before AddCostDetails, because
    ''' ImportRow copies values only into columns that already exist in the target table. The column
    ''' order also fixes the ItemArray positions that PrintCostDet reads: 0 is CostNo, 2 is Country,
    ''' 7 is OrderNo, 8 is Style and 9 is Garment.
    ''' </summary>
    Private Sub AddCostColumns()
        '=========================================
        'Set the Column for Cost details Datatable
        '=========================================
        gblCostDt = New DataTable("tblCostDet")
        gblCostDt.Columns.Add("CostNo", Type.GetType("System.Int64"))
        gblCostDt.Columns.Add("OrderId", Type.GetType("System.Int64"))
        gblCostDt.Columns.Add("Country", Type.GetType("System.String"))
        gblCostDt.Columns.Add("Curr", Type.GetType("System.String"))
        gblCostDt.Columns.Add("ExRate", Type.GetType("System.Double"))
        gblCostDt.Columns.Add("TargetPrice", Type.GetType("System.Double"))
        gblCostDt.Columns.Add("ArrivedPrice", Type.GetType("System.Double"))
        gblCostDt.Columns.Add("OrderNo", Type.GetType("System.String"))
        gblCostDt.Columns.Add("Style", Type.GetType("System.String"))
        gblCostDt.Columns.Add("Garment", Type.GetType("System.String"))
        gblCostDt.Columns.Add("TrimType", Type.GetType("System.String"))
        gblCostDt.Columns.Add("Content", Type.GetType("System.String"))
        gblCostDt.Columns.Add("ItColor", Type.GetType("System.String"))
        gblCostDt.Columns.Add("ItSize", Type.GetType("System.String"))
        gblCostDt.Columns.Add("ItStyle", Type.GetType("System.String"))
        gblCostDt.Columns.Add("Rate", Type.GetType("System.Double"))
    End Sub
    ''' <summary>
    ''' Replaces the contents of gblCostDt with the cost rows the service returns for one order. It
    ''' returns no value.
    ''' </summary>
    Private Function AddCostDetails(ByVal lngOrderId As Int64)
        '===Load Function For Cost Details from The Database
        Dim dtrCostRow() As DataRow
        Dim dtsCostDt As New DataSet
        Dim strXML As String
        Try
            Dim wobjDB As WovenServ.WovenService
            wobjDB = New WovenServ.WovenService
            strXML = wobjDB.TrimPurchaseCostDet(lngOrderId).OuterXml
            wobjDB = Nothing
            dtsCostDt = GetDataSet(strXML, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' When the service call or the XML conversion fails, the function exits before the
            ' clear below, so gblCostDt keeps its earlier rows.
            Exit Function
        End Try

        Try
            gblCostDt.Clear()
            ' A result with no tables leaves gblCostDt empty after the clear.
            If dtsCostDt.Tables.Count <> 0 Then
                With dtsCostDt.Tables(0)
                    Dim iCount As Int64
                    For iCount = 0 To dtsCostDt.Tables(0).Rows.Count - 1
                        gblCostDt.ImportRow(dtsCostDt.Tables(0).Rows(iCount))
                    Next
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        Finally
            dtsCostDt = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reloads the cost rows for the order and keeps only those whose OrderId matches. It shows the
    ''' first row's header data in the labels and one grid line per matching row.
    ''' </summary>
    Private Function PrintCostDet(ByVal lngOrderId As Int64)
        Call AddCostDetails(lngOrderId)
        Dim dtrCostRow() As DataRow
        Dim strCol As String
        strCol = " OrderId = " & lngOrderId.ToString
        dtrCostRow = gblCostDt.Select(strCol)
        Dim iRow As Int64
        With grdRate
            ' Select returns an empty array when no rows match, so UBound is -1. In that case the
            ' panel, labels and grid are left unchanged.
            If UBound(dtrCostRow) >= 0 Then
                Call Costing(True)
                grdRate.MaxRows = UBound(dtrCostRow) + 1
                lblCostNo.Text = "Cost No: " & Trim(dtrCostRow(0).ItemArray(0))
                lblCountry.Text = "Country: " & Trim(dtrCostRow(0).ItemArray(2))
                lblCOrderNo.Text = "Order No : " & Trim(dtrCostRow(0).ItemArray(7)) & "/" & Trim(dtrCostRow(0).ItemArray(8))
                lblCGarment.Text = "Garment : " & Trim(dtrCostRow(0).ItemArray(9))

                ' The grid cells are filled from ItemArray positions given by the COL* constants
                ' of the details grid, with the rate-like value in column 7 formatted to four
                ' decimals.
                For iRow = LBound(dtrCostRow) To UBound(dtrCostRow)
                    .Row = iRow + 1
                    .Col = 1
                    .Text = Trim(dtrCostRow(iRow).ItemArray(COLSIZE))
                    .Col = 3
                    .Text = Trim(dtrCostRow(iRow).ItemArray(COLITSTYLE))
                    .Col = 4
                    .Text = Trim(dtrCostRow(iRow).ItemArray(COLSTOCK))
                    .Col = 5
                    .Text = Trim(dtrCostRow(iRow).ItemArray(COLESTQTY))
                    .Col = 6
                    .Text = Trim(dtrCostRow(iRow).ItemArray(COLALLOW))
                    .Col = 7
                    .Text = Format(Val(dtrCostRow(iRow).ItemArray(COLTOTQTY)), "#0.0000")
                Next

            End If
        End With
    End Function

End Class
