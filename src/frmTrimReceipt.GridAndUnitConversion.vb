' Loads a goods-receipt record into the detail grid and keeps the header text boxes and conversion
' panels in step with the active grid row. GrHelp builds a filter from the vendor, company, PO and
' PO-type choices, then runs a lookup and fills the header fields from the chosen receipt.
' RetrieveEdit then fetches that receipt's lines as XML and passes them through GetDataSet to
' LoadGrid. LoadGrid fills the grid and finishes with LockGrid, which makes QC-passed rows
' read-only. Each grid edit or key release in the receive-now column calls GridEdit and DisQty,
' which recompute the balance quantity from the ordered, returned and received quantities.
Partial Public Class frmTrimReceipt
    Inherits System.Windows.Forms.Form
#Region "Initialise Data"
    ''' <summary>
    ''' Builds one grid row per data row, using 1-based grid rows (data row 0 goes to grid row 1).
    ''' Besides the visible text, some values are kept in cell tags for later reads: column 4 holds
    ''' StockReq, column 8 holds ActQty, column 10 holds AlrecMtr, COLUNIT holds QcPass and, outside
    ''' "New" mode, COLSPNO holds RecsLNo.
    ''' </summary>
    Private Sub LoadGrid(ByVal Ds As DataSet)
        Dim lngRow As Integer
        Dim curGenAmt, dblConvQty As Double

        Try
            Dim intRow As Integer
            Dim dr As DataRow
            Dim dblAmt, dblValue As Double
            Dim lngQty As Long
            Dim I As Integer
            '
            If Ds.Tables(0).Rows.Count <> 0 Then
                ' Sizing the grid to the row count first means every SetText below lands on an
                ' existing row; an empty table leaves the grid size untouched.
                grdDetails.MaxRows = Ds.Tables(0).Rows.Count
                For intRow = 0 To Ds.Tables(0).Rows.Count - 1
                    dr = Ds.Tables(0).Rows(intRow)
                    ' Column 1 starts at 0 for a new receipt and 1 when an existing one is loaded.
                    If OpType = "New" Then
                        grdDetails.SetText(1, intRow + 1, Val(0))
                    Else
                        grdDetails.SetText(1, intRow + 1, Val(1))
                    End If
                    If OptGeneral.Checked = False Then
                    End If
                    grdDetails.SetText(2, intRow + 1, Trim(dr.Item("Style")))
                    grdDetails.SetText(4, intRow + 1, Trim(dr.Item("ItemCode")))
                    ' Setting a CellTag acts on the current Row/Col pair, so both must be set
                    ' before each tag assignment.
                    grdDetails.Row = intRow + 1
                    grdDetails.Col = 4
                    grdDetails.CellTag = Trim(dr.Item("StockReq"))
                    grdDetails.SetText(3, intRow + 1, Trim(dr.Item("ItemDesc")))
                    grdDetails.SetText(5, intRow + 1, Trim(dr.Item("Stylish")))
                    grdDetails.SetText(6, intRow + 1, Trim(dr.Item("Ref1")))
                    grdDetails.SetText(7, intRow + 1, Trim(dr.Item("Ref2")))
                    ' Quantities go through Val before formatting, so a non-numeric value shows as
                    ' 0.000 rather than raising an error.
                    grdDetails.SetText(8, intRow + 1, Format(Val(dr.Item("POQty")), "#0.000"))
                    grdDetails.SetText(9, intRow + 1, Format(Val(dr.Item("RetQty")), "#0.000"))
                    grdDetails.SetText(10, intRow + 1, Format(Val(dr.Item("ALRecQty")), "#0.000"))
                    grdDetails.SetText(11, intRow + 1, Format(Val(dr.Item("Recnow")), "#0.000"))
                    grdDetails.Row = intRow + 1
                    grdDetails.Col = 8
                    grdDetails.CellTag = Format(Val(dr.Item("ActQty")), "#0.000")


                    grdDetails.Col = 10
                    grdDetails.CellTag = Format(Val(dr.Item("AlrecMtr")), "#0.000")



                    grdDetails.SetText(12, intRow + 1, Format(Val(dr.Item("BalQty")), "#0.000"))
                    grdDetails.SetText(COLUNIT, intRow + 1, Trim(dr.Item("Unit")))

                    grdDetails.Row = intRow + 1
                    grdDetails.Col = COLUNIT
                    ' LockGrid reads this QcPass tag to decide whether the row is locked.
                    grdDetails.CellTag = Val(dr.Item("QcPass"))

                    grdDetails.SetText(COLSPNO, intRow + 1, Val(dr.Item("SPNO")))
                    If OpType <> "New" Then
                        grdDetails.Row = intRow + 1
                        grdDetails.Col = COLSPNO
                        ' The receipt line number exists only for a saved receipt, so it is stored
                        ' only outside "New" mode.
                        grdDetails.CellTag = Val(dr.Item("RecsLNo"))
                    End If

                    grdDetails.SetText(COLTRIMID, intRow + 1, Val(dr.Item("TrimID")))
                    grdDetails.SetText(COLPOSLNO, intRow + 1, Val(dr.Item("POSLNO")))
                    grdDetails.SetText(16, intRow + 1, Val(dr.Item("OrderID")))
                    dr = Nothing
                Next
            End If

            ' Locking runs after all rows are filled so that every row's QcPass tag is already in
            ' place.
            LockGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            ' On failure the rows filled before the error are still locked.
            LockGrid()
        End Try
    End Sub
    ''' <summary>
    ''' For each row whose COLUNIT tag is non-zero, writes "Close" in blue in column 1 and turns
    ''' every cell in the row into static text, so none of it can be edited. Rows whose tag is 0 or
    ''' empty stay editable. Columns 8, 9, 11 and 12 are right-aligned on locked rows.
    ''' </summary>
    Private Sub LockGrid()
        Dim lngRow As Integer, lngCol As Integer

        For lngRow = 1 To grdDetails.MaxRows
            grdDetails.Row = lngRow
            grdDetails.Col = COLUNIT
            If Val(grdDetails.CellTag) <> 0 Then
                grdDetails.Row = lngRow
                grdDetails.Col = 1
                grdDetails.Text = Trim("Close")
                grdDetails.ForeColor = Color.Blue
                '
                For lngCol = 1 To grdDetails.MaxCols
                    ' Row and Col are set again on each pass because the alignment steps below
                    ' move Col away from lngCol.
                    grdDetails.Row = lngRow
                    grdDetails.Col = lngCol
                    grdDetails.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    grdDetails.Col = 8
                    grdDetails.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    grdDetails.Col = 11
                    grdDetails.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    grdDetails.Col = 9
                    grdDetails.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    grdDetails.Col = 12
                    grdDetails.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                Next lngCol
                '
            End If
        Next
    End Sub


    Private Sub txtPoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoNo.KeyDown
        ' Enter and F2 both open the PO lookup, and clicking Label2 does the same.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            TrimPOHelp()
        End If
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        TrimPOHelp()
    End Sub

    ''' <summary>
    ''' The getter returns Nothing and the setter drops the value, so any image assigned through
    ''' this property is ignored.
    ''' </summary>
    Public Overrides Property BackgroundImage As System.Drawing.Image
        Get
        End Get
        Set(ByVal value As System.Drawing.Image)
        End Set
    End Property

    Private Sub frmTrimReceipt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
        ' GetSetting reads the saved fixed-print choice for this product and returns False when
        ' the setting has never been saved.
        If GetSetting(Application.ProductName, "FixedPrint", "TrimRec", False) = False Then
            ChkFixed.Checked = False
        Else
            ChkFixed.Checked = True
        End If

    End Sub
#End Region

#Region "Mouse Clicks"

    Private Sub grdDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        ' The header boxes are refreshed from the active row on every key press, before the key
        ' itself is checked.
        Disheader(grdDetails.ActiveRow)
        Dim dblOrdMtr, dblActMtr, dblBalMtr As Double
        Dim Desc As String
        If e.keyCode = Keys.F2 Then
            With grdDetails
                Select Case .ActiveCol
                    ' F2 in the receive-now column (11) starts the conversion for that row.
                    Case 11
                        ConvertCalc(Val(.ActiveRow))
                End Select
            End With
        ElseIf e.keyCode = COLUNIT Then
        End If
    End Sub

    ''' <summary>
    ''' Reads the tags of the given row in the grid, making it the current row first.
    ''' </summary>
    Private Sub Disheader(ByVal lngrow As Integer)
        grdDetails.Row = lngrow
        grdDetails.Col = 8
        ' Val of an empty tag is 0, so a row without a tag shows 0.000.
        txtOrdQty.Text = Format(Val(grdDetails.CellTag), "#0.000")
        '
        grdDetails.Col = 12
        txtBalQty.Text = Format(Val(grdDetails.CellTag), "#0.000")
    End Sub
#End Region

#Region "Convert"
    Private Sub Convert_First(ByVal Ena As Boolean)
        ' A true argument shows the first conversion panel and false hides it; Convert_Sec does
        ' the same for the second panel.
        grpConvert.Visible = Ena
    End Sub
    Private Sub Convert_Sec(ByVal Ena As Boolean)
        grpConvert1.Visible = Ena
    End Sub
    Private Sub Clear_First()
        ' Resets every input of the first conversion panel to empty.
        txtTotalQty.Text = ""
        txtFstPer.Text = ""
        cboFstUnit.Text = ""
        txtFstQty.Text = ""
        txtFstPoQty.Text = ""
    End Sub
    Private Sub Clear_Second()
        txtSndTotalQty.Text = ""
        txtFstConvQty.Text = ""
        cboFstUnitPer.Text = ""
        txtFstConvQty.Text = ""
        cboSndUnitPer.Text = ""
        txtSndConvQty.Text = ""
        txtSndUnitPer.Text = ""
        txtSndConvQty.Text = ""
        txtConvPoQty.Text = ""
    End Sub
    Private Sub ConvertCalc(ByVal lngActRow As Long)
        Exit Sub
    End Sub

    Private Sub txtFstPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFstPer.TextChanged
        ' Derives the converted quantity, e.g. a total of 120 with 12 per unit gives 10. The
        ' division is Double, so an empty or zero per value gives Infinity or NaN text instead of
        ' an exception.
        txtFstQty.Text = Val(txtTotalQty.Text) / Val(txtFstPer.Text)
    End Sub


    Private Sub PostFirstConvertedQty()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Returns False (the default value of the function) at the first failed check and moves focus
    ''' to the field at fault. Returns True only when the per value, unit and PO quantity are all
    ''' filled and the converted quantity is not below the PO quantity.
    ''' </summary>
    Private Function Valid_firstConvert() As Boolean
        If Val(txtFstPer.Text) = 0 Then
            MsgBox(" Please Enter the Unit Per Quantity", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            txtFstPer.Focus()
            Exit Function
        End If
        If Trim(cboFstUnit.Text) = "" Then
            MsgBox(" Please Enter the Unit ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            cboFstUnit.Focus()
            Exit Function
        End If
        If Val(txtFstPoQty.Text) = 0 Then
            MsgBox("Please Enter the Po Qty", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            txtFstPoQty.Focus()
            Exit Function
        End If
        ' With converted quantity 10 and PO quantity 12 this check fails. With 12 and 10 it
        ' passes.
        If Val(txtFstQty.Text) < Val(txtFstPoQty.Text) Then
            MsgBox("Rec Qty Should be Less than the Converted Qty", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            txtFstQty.Focus()
            Exit Function
        End If
        Valid_firstConvert = True
    End Function

    Private Sub txtFstUnitPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFstUnitPer.TextChanged
        Calc_SecondConv()
    End Sub

    ''' <summary>
    ''' Chains two divisions, each rounded to two decimals through Format. Example: total 100 with 4
    ''' per unit gives 25.00. With 3 per second unit, that gives 8.33 in txtConvPoQty. The second
    ''' step divides the rounded text from the first step, not the raw quotient.
    ''' </summary>
    Private Sub Calc_SecondConv()
        Dim dbl1, dbl2 As Double
        If Val(txtFstUnitPer.Text) <> 0 Then
            dbl1 = Format(Val(txtSndTotalQty.Text) / Val(txtFstUnitPer.Text), "#0.00")
            txtFstConvQty.Text = Val(dbl1)
            ' When the second per value is zero, txtConvPoQty keeps its previous value.
            If Val(txtSndUnitPer.Text) <> 0 Then
                dbl2 = Format(Val(txtFstConvQty.Text) / Val(txtSndUnitPer.Text), "#0.00")
                txtConvPoQty.Text = Val(dbl2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when both per values and the received quantity are non-zero and the
    ''' received quantity does not exceed the converted PO quantity. Otherwise it returns False
    ''' after showing a message.
    ''' </summary>
    Private Function Valid_SecConvert() As Boolean
        If Val(txtFstUnitPer.Text) = 0 Then
            MsgBox("Please Enter the Unit Per Qty", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            txtFstUnitPer.Focus()
            Exit Function
        End If

        If Val(txtSndUnitPer.Text) = 0 Then
            MsgBox("Please Enter the Unit Per Qty", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            txtSndUnitPer.Focus()
            Exit Function
        End If

        If Val(txtSndConvQty.Text) = 0 Then
            MsgBox("Please Enter the Po Qty", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            txtConvPoQty.Focus()
            Exit Function
        End If

        ' Example: received 9 against a converted 8.33 fails, while received 8 passes.
        If Val(txtSndConvQty.Text) > Val(txtConvPoQty.Text) Then
            MsgBox("Rec Qty Should be Less than the Converted Qty", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            txtConvPoQty.Focus()
            Exit Function
        End If
        Valid_SecConvert = True
    End Function

    Private Sub PostSecondConvertedQty()
        Exit Sub
    End Sub

    Private Sub txtSndUnitPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSndUnitPer.TextChanged
        Calc_SecondConv()
    End Sub

#End Region

    Private Sub grdDetails_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdDetails.Advance
    End Sub

    Private Sub btnFstAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFstAdd.Click
        PostFirstConvertedQty()
    End Sub


    Private Function PostActualQty(ByVal lngActRow As Long)

    End Function

    Private Sub ClearAllConversion()
    End Sub

    Private Sub grpConvert1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpConvert1.Enter
    End Sub

    Private Sub btnSndClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSndClose.Click
        Convert_Sec(False)
    End Sub

    Private Sub btnFstCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFstCancel.Click
        ' Cancel also clears the conversion inputs, whereas Close only hides the panel.
        ClearAllConversion()
        Convert_First(False)

    End Sub

    Private Sub btnFstClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFstClose.Click
        Convert_First(False)
    End Sub

    Private Sub grdDetails_EditModeEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdDetails.EditModeEvent
        GridEdit()
    End Sub

    ''' <summary>
    ''' Recomputes the balance only when the active column is 11 (receive now). DisQty then runs for
    ''' every column.
    ''' </summary>
    Private Sub GridEdit()
        Dim dblRetQty As Double, CurPurAmt As Double
        Dim OrdMtr, TransMtr, AlrecMtr, RecNow, RetMtr As Double
        Dim TotReqd, QtyPass As Double
        Dim OrdQty As Double, AlRecQty As Double, ReceiveNow As Double, retQty As Double, BalQty As Double
        Dim lngQtyRow As Long

        ' Reading Text needs Row and Col set first; Row is pinned to the active row, and Col is
        ' moved to each column in turn.
        grdDetails.Row = grdDetails.ActiveRow
        Select Case grdDetails.ActiveCol
            Case 11
                grdDetails.Row = grdDetails.ActiveRow
                grdDetails.Col = 8
                OrdQty = Val(grdDetails.Text)

                grdDetails.Col = 10
                AlRecQty = Val(grdDetails.Text)

                grdDetails.Col = 11
                ReceiveNow = Val(grdDetails.Text)

                grdDetails.Col = 9
                retQty = Val(grdDetails.Text)

                ' BalQty is not assigned before this line, so it holds 0 here.
                TotReqd = Val(OrdQty) + Val(retQty) + Val(BalQty)

                grdDetails.Col = 12
                ' Balance = ordered + returned − (received now + already received). Example: 100 +
                ' 5 − (20 + 40) = 45.000.
                grdDetails.Text = Format((Val(TotReqd) - Val(ReceiveNow + AlRecQty)), "#0.000")

                PostActualQty(grdDetails.ActiveRow)
        End Select
        DisQty()
    End Sub

    ''' <summary>
    ''' Each filter fragment starts with " And" so it can be appended to the lookup's own condition.
    ''' Ids pass through Val, so only numbers are concatenated into the text. A cleared tag gives 0,
    ''' and that filter is then left out. All of this runs only outside "New" mode.
    ''' </summary>
    Private Sub GrHelp()

        Dim criteria As String
        If OpType <> "New" Then

            If Val(txtVendor.Tag) <> 0 Then
                criteria = criteria & " And G.AccId = " & Val(txtVendor.Tag)
            End If

            If Val(lblCompany.Tag) <> 0 Then
                criteria = criteria & " And P.companyID = " & Val(lblCompany.Tag)
            End If

            If Val(txtPoNo.Tag) <> 0 Then
                criteria = criteria & " And P.PONO = " & Val(txtPoNo.Tag)
            End If

            ' The radio buttons map to PO type codes: Regular "R" and Combined "C" (both limited
            ' to ProcPoNo = 0), General "G", Grey "P", and Process (any non-zero ProcPoNo).
            If OptRegular.Checked = True Then
                criteria = criteria & " And PoType='R' and ProcPoNo=0"
            ElseIf optCombined.Checked = True Then
                criteria = criteria & " And PoType='C' And ProcPoNo=0"
            ElseIf OptGeneral.Checked = True Then
                criteria = criteria & " And POtype='G'"
            ElseIf OptGrey.Checked = True Then
                criteria = criteria & " And Potype='P'"
            ElseIf OptProcess.Checked = True Then
                criteria = criteria & " And ProcPoNo<>0"
            End If

            If OptRegular.Checked = True Or optCombined.Checked = True Then
                criteria = criteria & " And S.OrderID=Q.OrderID "
            End If

            criteria = criteria & " and RecType='R'"

            Dim objGen As New clsGblSearch
            Dim Rec As clsGblSearch.TrimGrType

            ' Grey and General receipts use the general receipt lookup. The other types use the
            ' order-linked lookup, which needs the S/Q OrderID join.
            If OptGrey.Checked = True Or OptGeneral.Checked = True Then

                Rec = objGen.TrimGenRecHelp(Trim(txtGrNo.Text), criteria)
            Else

                'criteria defined bove holds it for other conditions also
                criteria = criteria & " And S.OrderID=Q.OrderID "
                Rec = objGen.TrimRecHelp(Trim(txtGrNo.Text), criteria, "")
            End If

            ' Header fields are filled only when a record was chosen. The receipt number shown is
            ' RecSNo, while the tag keeps RecNo, and RetrieveEdit later uses that tag.
            If Rec.ret = True Then
                txtGrNo.Text = Val(Rec.RecSNo)
                txtGrNo.Tag = Val(Rec.RecNo)
                txtPoNo.Text = Trim(Rec.PurNo)
                txtPoNo.Tag = Val(Rec.PoNo)
                txtPoDt.Text = Trim(Rec.PoDt)
                txtRecDt.Text = Trim(Rec.RecDt)
                txtDcDt.Text = Trim(Rec.DcDt)
                txtReqdelDt.Text = Trim(Rec.DelDt)
                txtVendor.Text = Trim(Rec.Vendor)
                txtVendor.Tag = Val(Rec.VendorId)
                txtGrNo.Tag = Val(Rec.RecNo)
                txtDcNo.Text = Trim(Rec.DcNo)
                txtRemarks.Text = Trim(Rec.Remarks)
                lblCompany.Text = Trim(Rec.Company)
                lblCompany.Tag = Val(Rec.CompanyId)
                '
                If Trim(Rec.PoType) <> "R" Then
                    With grdDetails
                    End With
                ElseIf Trim(Rec.PoType) = "C" Then
                    With grdDetails
                    End With
                End If
                '
                objGen = Nothing
                Rec = Nothing

                If OpType <> "New" Then
                    ' Loading the grid uses the receipt id just stored in txtGrNo.Tag.
                    RetrieveEdit(Val(txtGrNo.Tag))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the checked option to a PO type code, with Process sharing "C" with Combined. It
    ''' fetches the receipt lines from the service as XML, converts them to a DataSet and loads the
    ''' grid. It then puts the toolbar into edit/delete state and hides button 8.
    ''' </summary>
    Private Sub RetrieveEdit(ByVal lngGrNo As Long)
        Dim obj As New WovenServ.WovenService
        Dim strPOType As String
        Dim result As String
        Dim ds As DataSet = New DataSet
        If OptRegular.Checked = True Then
            strPOType = "R"
        ElseIf optCombined.Checked = True Then
            strPOType = "C"
        ElseIf OptGrey.Checked = True Then
            strPOType = "P"
        ElseIf OptGeneral.Checked = True Then
            strPOType = "G"
        ElseIf OptProcess.Checked = True Then
            strPOType = "C"
        End If

        result = obj.TrimRecEdit(lngGrNo, strPOType).OuterXml
        ds = GetDataSet(result, "")

        LoadGrid(ds)
        ToolbarWhenEditOrDelete(tbrGeneral)
        tbrGeneral.Buttons(8).Visible = False


    End Sub

    Private Sub txtGrNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGrNo.KeyDown
        ' Enter or F2 in the receipt number box opens the receipt lookup, as does clicking Label4.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            GrHelp()
        End If
    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        GrHelp()
    End Sub

    ''' <summary>
    ''' Reads the active row's column 10 tag (the AlrecMtr value from LoadGrid) as the received
    ''' quantity. OrderQty is 0 here, so the received box equals that tag. The balance is the
    ''' ordered box minus it, e.g. 100.000 − 40 gives 60.
    ''' </summary>
    Private Sub DisQty()
        Dim OrderQty, ActQty, ActualQty As Double
        Dim dblQty, dblMeters, drowQty, drowMeters As Double
        Dim lngQtyRow As Long

        With grdDetails
            .Row = .ActiveRow
            'Qty
            .Col = 10
            ActualQty = Val(.CellTag)

            txtActRecQty.Text = Val(ActualQty) + Val(OrderQty)
            txtBalQty.Text = Val(txtOrdQty.Text) - Val(txtActRecQty.Text)
        End With
    End Sub


    Private Sub txtVendor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.GotFocus
        ' Focused lookup boxes get a light tint, and they return to white when focus leaves.
        txtVendor.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtVendor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.LostFocus
        txtVendor.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtPoNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoNo.GotFocus
        txtPoNo.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtPoNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoNo.LostFocus
        txtPoNo.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtGrNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrNo.GotFocus
        txtGrNo.BackColor = ColorTranslator.FromOle(RGB(247, 254, 214))

    End Sub

    Private Sub txtGrNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrNo.LostFocus
        txtGrNo.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))

    End Sub

    Private Sub txtVendor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyUp
        ' Clearing the text also clears the id tag, so GrHelp drops that filter because Val("") is
        ' 0.
        If Len(txtVendor.Text) = 0 Then txtVendor.Tag = ""
    End Sub

    Private Sub txtPoNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoNo.KeyUp
        If Len(txtPoNo.Text) = 0 Then txtPoNo.Tag = ""
    End Sub

    Private Sub txtGrNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGrNo.KeyUp
        If Len(txtGrNo.Text) = 0 Then txtGrNo.Tag = ""
    End Sub

    Private Sub frmTrimReceipt_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The financial year is re-read each time the form is activated.
        Finyear = gblParameterValue("FinYear", gblCompDet.CompanyId)
        With grdDetails
            ' Zero width hides the id columns while keeping their values in the grid.
            .set_ColWidth(COLSPNO, 0)
            .set_ColWidth(COLTRIMID, 0)
            .set_ColWidth(16, 0)
            .set_ColWidth(COLPOSLNO, 0)
        End With

        txtVendor.Focus()
    End Sub


    Private Sub grdDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdDetails.KeyUpEvent


        ' Recalculates after every key release in the grid, then passes the same key to the form's
        ' KeyDown handler.
        GridEdit()

        Dim s As New KeyEventArgs(CType(e.keyCode, Keys))
        frmTrimReceipt_KeyDown(sender, s)

    End Sub

    Private Sub CmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        PostSecondConvertedQty()
    End Sub

    Private Sub grpConvert1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grpConvert1.KeyDown
        ' Any key pressed in the second conversion panel clears the conversion and hides that
        ' panel.
        ClearAllConversion()
        Convert_Sec(False)
    End Sub

    Private Sub txtDcNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDcNo.LostFocus
        DisposeError()
    End Sub

    Private Sub lblCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCompany.LinkClicked
        ' The company can change only while the grid is empty. Clicking toggles between "For All
        ' Companies" (tag cleared, which removes GrHelp's company filter) and picking a company
        ' through the lookup.
        If grdDetails.MaxRows > 0 Then Exit Sub
        If Val(lblCompany.Tag) <> 0 Then
            lblCompany.Text = ""
            lblCompany.Tag = ""
            lblCompany.Text = "For All Companies"
        Else
            CompanyHelp()
        End If
    End Sub

    Private Sub CompanyHelp()
        Dim objGen As New clsGblSearch
        Dim Rec As clsGblSearch.CompanyType

        Rec = objGen.CompanyHelp("")
        ' The label is left as it was when the lookup returns without a choice.
        If Rec.Ret Then
            lblCompany.Text = Trim(Rec.Company)
            lblCompany.Tag = Val(Rec.CompanyId)
        End If
    End Sub

    Private Sub txtDcDt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDcDt.LostFocus
        DisposeError()
    End Sub

    Private Sub txtRecDt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRecDt.LostFocus
        DisposeError()
    End Sub

    Private Sub PurUnitHelp()
        Dim objGen As New clsGblSearch
        Dim Rec As New clsGblSearch.FabPurUnitType
        '
        Rec = objGen.FabPurUnit(Trim(txtUnit.Text))
        If Rec.Ret = True Then
            txtUnit.Text = Trim(Rec.UnitName)
            lblUnit.Tag = Trim(Rec.Type)
            txtUnit.Tag = Val(Rec.TypeId)
        End If
    End Sub

    Private Sub txtUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit.KeyDown
        ' Enter or F2 in the unit box opens the unit lookup, and so does clicking lblUnit.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            PurUnitHelp()
        End If
    End Sub

    Private Sub lblUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUnit.Click
        PurUnitHelp()
    End Sub


End Class
