' Builds fabric-spec grid rows from colour/size order data and keeps the colour/size option
' controls consistent on the form. LoadColorSize appends one grid row per positive order quantity,
' copying header fields from the form's text boxes and computing quantity and amount. OptSelect
' turns the four option buttons into an OptSel value, and SetOpt then enables, checks or clears
' the size, design and order lists. The shared FindSel, DelStr and DelFabId fields carry state
' between the list toggles, row deletion and later processing. Supplier and currency lookups fill
' a cell or text box with a name and put the matching id in its Tag.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class FrmFabricSpec1
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

#Region " User Defined Functions "

    ''' <summary>
    ''' Appends rows starting just after the current last grid row, and only for source rows whose
    ''' OrdQty is above zero, so a dataset with no tables or no positive quantities adds nothing.
    ''' Inttype 1 fills only the colour column, 2 only the size column, and 3 fills both with their
    ''' ids.
    ''' </summary>
    Function LoadColorSize(ByVal LCODS As DataSet, ByVal Inttype As Integer)
        Dim lngSLno As Long
        Dim sngTotQty As Double
        Dim sngTotAllow As Double
        Dim sngTotAfterapplAllow As Double
        Dim I As Integer

        With grdFabricDetails

            If LCODS.Tables.Count = 0 Then Exit Function
            ' .Row starts at the first new row; each written row raises MaxRows first and then
            ' moves .Row down by one, so the two stay in step.
            lngSLno = .MaxRows + 1
            .Row = lngSLno

            For I = 0 To LCODS.Tables(0).Rows.Count - 1
                If Val(LCODS.Tables(0).Rows(I)("OrdQty")) > 0 Then
                    .MaxRows = .MaxRows + 1
                    .Col = 1 : .Text = 1
                    .Col = 2 : .Text = Trim(Me.txtItem.Text) & "/" & Trim(Me.txtcomposition.Text) : .CellTag = Val(Me.TxtItCode.Tag)
                    .Col = 3 : .Text = Trim(Me.txtGSM.Text)
                    .Col = 5 : .Text = Trim(Me.txtReference.Text)
                    .Col = 7 : .Text = Trim(Me.txtStyle.Text)
                    .Col = 6 : .Text = Trim(Me.txtStylies.Text) : .CellTag = Val(Me.txtStylies.Tag)
                    .Col = COLPOSITION : .Text = Trim(Me.txtPosition.Text)
                    .Col = COLCONS : .Text = Format(Val(Me.txtCons.Text), "#0.000")
                    .Col = 16 : .Text = Trim(Me.txtUOMQTY.Text) : .CellTag = Val(Me.txtUOMQTY.Tag)
                    .Col = ColCurrc : .Text = Trim(Me.txtcurrency.Text)
                    .Col = COLSOURCE : .Text = Trim(Me.cboSource.Text)
                    .Col = ColSuppliedby : .Text = Trim(Me.cmbsuppliedby.Text)
                    .Col = ColSupplier : .Text = Trim(Me.txtSupplier.Text) : .CellTag = Val(Me.txtSupplier.Tag)
                    .Col = COLREMARKS : .Text = Trim(Me.txtRemarks.Text)
                    .Col = COLREQDT
                    ' An unchecked date picker leaves the required-date cell blank rather than
                    ' holding the picker's default value.
                    If Me.DtReqDt.Checked = True Then .Text = Trim(Me.DtReqDt.Text) Else .Text = ""
                    ' With the same-colour box ticked, column 4 takes each source row's own colour
                    ' and id instead of the single colour typed in the header.
                    If Me.ChkSameColor.Checked = True Then
                        .Col = 4 : .Text = Trim(LCODS.Tables(0).Rows(I)("Color")) : .CellTag = Val(LCODS.Tables(0).Rows(I)("ColorId"))
                    Else
                        .Col = 4 : .Text = Trim(Me.txtcolor.Text) : .CellTag = Val(Me.txtcolor.Tag)
                    End If

                    If rdoOrderwise.Checked Then
                        .Col = 8 : .Text = Trim(LCODS.Tables(0).Rows(I)("OrderNo")) : .CellTag = Trim(LCODS.Tables(0).Rows(I)("OrderId"))
                    Else
                        .Col = 8 : .Text = ""
                    End If

                    If Inttype = 1 Then
                        .Col = 9 : .Text = Trim(LCODS.Tables(0).Rows(I)("ColorCode")) & "-" & Trim(LCODS.Tables(0).Rows(I)("Color")) : .CellTag = Val(LCODS.Tables(0).Rows(I)("ColorId"))
                        .Col = COLGARSIZE : .Text = "" : .CellTag = 0

                    ElseIf Inttype = 2 Then
                        .Col = 9 : .Text = "" : .CellTag = 0
                        .Col = COLGARSIZE : .Text = Trim(LCODS.Tables(0).Rows(I)("Sizes")) : .CellTag = 0

                    ElseIf Inttype = 3 Then
                        .Col = 9 : .Text = Trim(LCODS.Tables(0).Rows(I)("ColorCode")) & "-" & Trim(LCODS.Tables(0).Rows(I)("Color")) : .CellTag = Val(LCODS.Tables(0).Rows(I)("ColorId"))
                        .Col = COLGARSIZE : .Text = Trim(LCODS.Tables(0).Rows(I)("Sizes")) : .CellTag = Val(LCODS.Tables(0).Rows(I)("SizeId"))
                    End If
                    'Order qty
                    .Col = COLORDERQTY : .Text = Val(LCODS.Tables(0).Rows(I)("OrdQty"))
                    'Allow %
                    .Col = COLALLOW : .Text = Format(Val(Me.txtAllow.Text), "#0.00")
                    'Total qty.
                    sngTotAfterapplAllow = Val(LCODS.Tables(0).Rows(I)("OrdQty")) * Format(Val(Me.txtCons.Text), "#0.000")
                    ' Total = OrdQty × consumption ÷ 12, rounded to 3 places, plus the allowance
                    ' percent, then rounded to 2. For example, 1200 × 0.250 = 300, ÷ 12 = 25.000,
                    ' and with a 5% allowance 25 + 1.25 = 26.25.
                    sngTotAfterapplAllow = Math.Round(sngTotAfterapplAllow / 12, 3)
                    sngTotAfterapplAllow = Val(sngTotAfterapplAllow) + (sngTotAfterapplAllow * Val(Me.txtAllow.Text) / 100)
                    sngTotAfterapplAllow = System.Math.Round(sngTotAfterapplAllow, 2)

                    .Col = COLTOTALQTY : .Text = Format(sngTotAfterapplAllow, "#0.00")
                    .Col = COLRATEUOM : .Text = Me.txtUOMRate.Text : .CellTag = Val(Me.txtUOMRate.Tag)
                    .Col = COLRATE : .Text = Val(Me.txtrate.Text)
                    'Amount
                    Dim sngamt As Double
                    ' Amount is total quantity times rate, rounded to 2 places. For the 26.25
                    ' example at a rate of 2, the amount is 52.50.
                    sngamt = Format(System.Math.Round(Val(sngTotAfterapplAllow) * Val(Me.txtrate.Text), 2), "#0.00")
                    .Col = COLAMOUNT : .Text = Format(sngamt, "#0.00")
                    ' The remarks cell's tag holds the form-level lngMaxno, so every row added in
                    ' one call shares that value.
                    .Col = COLREMARKS : .CellTag = Val(lngMaxno)
                    ' The tag "N" marks a row created here, and its text 0 means no stored spec
                    ' number yet. btnSizeSub_Click reads both values when the row is deleted.
                    .Col = Colspno : .CellTag = "N" : .Text = 0
                    .Row = .Row + 1
                End If
            Next

        End With

    End Function

    ''' <summary>
    ''' Looks up the trim master row for the given id. From the first matching row it stores
    ''' ItemType in txtrate.Tag and Unit in txtGSM.Tag. If no row is found, both tags keep their old
    ''' values.
    ''' </summary>
    Function Retitem(ByVal lngTrimid As Long) As DataSet
        Dim rstitem As Object
        Dim strSQL As String

        rstitem = New DataSet
        strSQL = "Select * from tbltrimmst where Trimid=" & Val(lngTrimid)
        rstitem = ExecuateQuery(strSQL)
        If rstitem.tables.count <> 0 Then
            If rstitem.tables(0).rows.count <> 0 Then
                With rstitem.tables(0).rows(0)
                    Me.txtrate.Tag = Trim(.item("ItemType"))
                    Me.txtGSM.Tag = Trim(.item("Unit"))
                End With
            End If

        End If
    End Function

#End Region

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Forwards the label click to the Insert button handler, so both behave the same.
        btnInsert_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A CheckedChanged event fires for both the button being cleared and the button being set, so
    ''' OptSelect can run twice per switch. Each run gives the same result.
    ''' </summary>
    Private Sub RdoNoOpt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoNoOpt.CheckedChanged
        OptSelect()
    End Sub
    ''' <summary>
    ''' Maps the checked option button to OptSel: 1 no option, 2 colour, 3 size, 4 colour and size.
    ''' The same-colour box is only enabled for options 2 and 4, and it is always cleared.
    ''' </summary>
    Private Sub OptSelect()
        If RdoNoOpt.Checked = True Then
            OptSel = 1
            Me.ChkSameColor.Enabled = False
            Me.ChkSameColor.Checked = False
        ElseIf RdoGColor.Checked = True Then
            OptSel = 2
            Me.ChkSameColor.Enabled = True
            Me.ChkSameColor.Checked = False
        ElseIf RdoGSize.Checked = True Then
            OptSel = 3
            Me.ChkSameColor.Enabled = False
            Me.ChkSameColor.Checked = False
        ElseIf RdoGColSize.Checked = True Then
            Me.ChkSameColor.Enabled = True
            Me.ChkSameColor.Checked = False
            OptSel = 4
        Else
            ' Setting RdoNoOpt here raises its CheckedChanged event, which calls OptSelect again
            ' before this call finishes, so SetOpt(1) runs twice.
            Me.RdoNoOpt.Checked = True
            OptSel = 1
            Me.ChkSameColor.Enabled = False
            Me.ChkSameColor.Checked = False
        End If
        SetOpt(OptSel)
    End Sub

    Private Sub RdoGSize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoGSize.CheckedChanged
        OptSelect()
    End Sub

    Private Sub RdoGColor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoGColor.CheckedChanged
        OptSelect()
    End Sub

    Private Sub RdoGColSize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoGColSize.CheckedChanged
        OptSelect()
    End Sub
    ''' <summary>
    ''' The parameter hides the form's OptSel field. Option 1 clears and disables every list and the
    ''' varies box. Any other option enables the varies box, and the lists respond only while that
    ''' box is ticked.
    ''' </summary>
    Sub SetOpt(ByVal OptSel As Short)

        If OptSel = 1 Then
            Me.chkVaries.Checked = False
            Me.chkVaries.Enabled = False

            With LstSize
                For intcount = 0 To .Items.Count - 1
                    .SetItemChecked(intcount, False)
                Next
            End With

            With LstDesign
                For intcount = 0 To .Items.Count - 1
                    .SetItemChecked(intcount, False)
                Next
            End With

            With LstOrderNo
                For intcount = 0 To .Items.Count - 1
                    .SetItemChecked(intcount, False)
                Next
            End With

            LstSize.Enabled = False
            LstDesign.Enabled = False
            LstOrderNo.Enabled = False

        Else
            Me.chkVaries.Enabled = True
            If Me.chkVaries.Checked = True Then
                ' When order-wise is selected, each case 2–4 enables the order list and ticks
                ' every order. Otherwise it disables the order list but leaves its ticks as they
                ' were.
                Select Case OptSel
                    Case 2
                        ' Colour option: clears and locks the size list and enables the design
                        ' list.
                        With LstSize
                            For intcount = 0 To .Items.Count - 1
                                .SetItemChecked(intcount, False)
                            Next
                        End With

                        If Me.rdoOrderwise.Checked = True Then
                            LstOrderNo.Enabled = True
                            With LstOrderNo
                                For intcount = 0 To .Items.Count - 1
                                    .SetItemChecked(intcount, True)
                                Next
                            End With
                        Else
                            LstOrderNo.Enabled = False
                        End If

                        LstSize.Enabled = False
                        LstDesign.Enabled = True

                    Case 3
                        ' Size option: clears and locks the design list and enables the size list.
                        With LstDesign
                            For intcount = 0 To .Items.Count - 1
                                .SetItemChecked(intcount, False)
                            Next
                        End With

                        If Me.rdoOrderwise.Checked = True Then
                            LstOrderNo.Enabled = True
                            With LstOrderNo
                                For intcount = 0 To .Items.Count - 1
                                    .SetItemChecked(intcount, True)
                                Next
                            End With
                        Else
                            LstOrderNo.Enabled = False
                        End If

                        LstSize.Enabled = True
                        LstDesign.Enabled = False


                    ' Colour and size option: both lists are enabled, and their existing ticks are
                    ' kept.
                    Case 4
                        LstSize.Enabled = True
                        LstDesign.Enabled = True
                        If Me.rdoOrderwise.Checked = True Then
                            LstOrderNo.Enabled = True
                            With LstOrderNo
                                For intcount = 0 To .Items.Count - 1
                                    .SetItemChecked(intcount, True)
                                Next
                            End With
                        Else
                            LstOrderNo.Enabled = False
                        End If
                End Select
            Else
                ' With varies unticked, all three lists are cleared and locked whatever option is
                ' chosen.
                With LstSize
                    For intcount = 0 To .Items.Count - 1
                        .SetItemChecked(intcount, False)
                    Next
                End With

                With LstDesign
                    For intcount = 0 To .Items.Count - 1
                        .SetItemChecked(intcount, False)
                    Next
                End With

                With LstOrderNo
                    For intcount = 0 To .Items.Count - 1
                        .SetItemChecked(intcount, False)
                    Next
                End With
                LstSize.Enabled = False
                LstDesign.Enabled = False
                LstOrderNo.Enabled = False

            End If
        End If
    End Sub

    Private Sub chkVaries_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVaries.CheckedChanged
        ' Re-running OptSelect makes a change to the varies box go through SetOpt, and the current
        ' option button is read again.
        OptSelect()
    End Sub

    Private Sub lblDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDesign.Click
        ' Acts as a select-all toggle, judged by the first item alone. If item 0 is ticked, every
        ' item is unticked; otherwise every item is ticked. A disabled or empty list is ignored.
        If Me.LstDesign.Enabled = False Or Me.LstDesign.Items.Count = 0 Then Exit Sub
        If Me.LstDesign.GetItemChecked(0) = True Then
            Me.FindSel = False
        Else
            Me.FindSel = True
        End If
        With LstDesign
            For intcount = 0 To .Items.Count - 1
                .SetItemChecked(intcount, FindSel)
            Next
        End With

    End Sub

    Private Sub lblSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSize.Click
        ' Same first-item toggle as lblDesign_Click, applied to the size list and also stored in
        ' FindSel.
        If Me.LstSize.Enabled = False Or Me.LstSize.Items.Count = 0 Then Exit Sub
        If Me.LstSize.GetItemChecked(0) = True Then
            Me.FindSel = False
        Else
            Me.FindSel = True
        End If
        With LstSize
            For intcount = 0 To .Items.Count - 1
                .SetItemChecked(intcount, FindSel)
            Next
        End With

    End Sub

    ''' <summary>
    ''' Does nothing while Optype is empty. strCondition starts as Nothing, so the filter passed on
    ''' becomes just " And AccType in ('F')". The lookup starts from the current supplier text, and
    ''' its returned name and id overwrite the text box and its Tag.
    ''' </summary>
    Private Sub SupplierHelp()
        Dim strCondition As String
        Dim clsObj As clsGblSearch
        If Optype = "" Then
            Exit Sub
        End If
        clsObj = New clsGblSearch()
        Dim grd As clsGblSearch.GenMasterType
        grd = New clsGblSearch.GenMasterType
        strCondition = strCondition & " And AccType in ('F')"
        grd = clsObj.GeneralMaster(strCondition, "Suppliers", Trim(Me.txtSupplier.Text))
        Me.txtSupplier.Text = Trim(grd.AccName)
        Me.txtSupplier.Tag = Val(grd.AccId)

    End Sub
    Private Sub txtSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' The lookup opens only when no supplier id is stored yet and an item id is present. Which
        ' key was pressed is not checked.
        If Val(Me.txtSupplier.Tag) > 0 Or Val(Me.TxtItCode.Tag) = 0 Then Exit Sub
        SupplierHelp()
    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Passes a made-up F2 key event so that a label click goes through the same guards as a
        ' key press.
        Dim objEventArgs As New KeyEventArgs(Keys.F2)
        txtSupplier_KeyDown(sender, objEventArgs)
    End Sub

    Private Sub txtSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Emptying the box clears the stored id, which lets the KeyDown guard allow a new lookup.
        If Len(Me.txtSupplier.Text) = 0 Then Me.txtSupplier.Tag = ""
    End Sub
    Private Sub grdTrimDetails_EditModeEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdFabricDetails.EditModeEvent

    End Sub

    Private Sub btnSizeSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeSub.Click
        With grdFabricDetails

            ' With no rows there is nothing to delete. Otherwise the active row is the one
            ' removed.
            If .MaxRows = 0 Then Exit Sub
            .Row = .ActiveRow
            .Col = Colspno
            ' A positive spec number in Colspno means the row already has a stored record, and
            ' that number is added to the comma-separated DelStr list.
            If Val(.Text) > 0 Then Me.DelStr = Me.DelStr & Val(.Text) & ","
            ' Rows tagged "N" came from LoadColorSize, and their item id from column 2 is added to
            ' DelFabId.
            If Trim(.CellTag) = "N" Then

                .Col = 2
                Me.DelFabId = Me.DelFabId & Val(.CellTag) & ","
            End If
            Delete_Row(grdFabricDetails.ActiveRow, grdFabricDetails, 1)
            .MaxRows = .MaxRows - 1
        End With
    End Sub

    Private Sub grdFabricDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdFabricDetails.KeyDownEvent
        Dim ActRow As Short
        Dim AccRow As Short
        Dim clsGen As clsGblSearch
        Dim grd As clsGblSearch.GenMasterType
        Dim CenT As clsGblSearch.CountryType

        Dim strCondition As String
        With grdFabricDetails
            ' 113 is the F2 key code. The supplier lookup is skipped when the cell already holds
            ' an id, so the user has to clear the text first (see KeyUpEvent).
            If (e.keyCode = 113 Or e.keyCode = COLCONS) And .ActiveCol = ColSupplier Then
                AccRow = .ActiveRow
                ActRow = ColSupplier
                .Row = AccRow
                .Col = ColSupplier
                If Val(.CellTag) > 0 Then
                    Exit Sub
                End If
                clsGen = New clsGblSearch()
                grd = New clsGblSearch.GenMasterType
                strCondition = strCondition & " And AccType in ('F')"
                grd = clsGen.GeneralMaster(strCondition, "Suppliers", Trim(.Text))
                .Row = AccRow
                .Col = ColSupplier
                .Text = Trim(grd.AccName)
                .CellTag = Val(grd.AccId)
            End If
            If (e.keyCode = 113) And .ActiveCol = ColCurrc Then
                CenT = New clsGblSearch.CountryType
                AccRow = .ActiveRow
                .Row = AccRow
                .Col = ColCurrc
                ' The currency lookup uses the shared clsObj and only writes back the symbol and
                ' id when it reports success. On a cancel the cell keeps its old value.
                CenT = clsObj.CountryMaster("", "Currency", Trim(.Text), 3)
                If CenT.Ret = True Then
                    .Row = AccRow
                    .Col = ColCurrc
                    .Text = Trim(CenT.Symbol)
                    .CellTag = Val(CenT.CountryId)
                End If
                CenT = Nothing
            End If
        End With
    End Sub

    Private Sub grdFabricDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdFabricDetails.KeyUpEvent
        With grdFabricDetails

            Select Case .ActiveCol
                Case ColSupplier
                    .Row = .ActiveRow
                    .Col = ColSupplier
                    ' Clearing the supplier text also clears its id, so the next F2 press opens
                    ' the lookup again.
                    If Len(Trim(.Text)) = 0 Then .CellTag = ""

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Returns True when a check fails and False when all pass. Checks run in order: buyer, then
    ''' IPO number, then at least one grid row. Only the first failure is shown to the user, and
    ''' focus moves to the matching control where it is enabled.
    ''' </summary>
    Function Valid_Save() As Boolean
        Valid_Save = True


        If Val(Me.TxtBuyer.Tag) = 0 Then
            Dim mstrStockMsg As String
            mstrStockMsg = "Please Select Buyer"
            MsgBox(mstrStockMsg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            ShowError(Me.TxtBuyer, mstrStockMsg)
            If TxtBuyer.Enabled = True Then Me.TxtBuyer.Focus()
            Exit Function
        ElseIf Val(txtIpono.Tag) = 0 Then
            Dim mstrStockMsg As String
            mstrStockMsg = "Please Select Ipono"
            MsgBox(mstrStockMsg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            ShowError(Me.txtIpono, mstrStockMsg)
            If txtIpono.Enabled = True Then Me.txtIpono.Focus()
            Exit Function
        ElseIf grdFabricDetails.MaxRows = 0 Then
            Dim mstrStockMsg As String
            mstrStockMsg = "Atleast Insert One row"
            MsgBox(mstrStockMsg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            If Me.TxtItCode.Enabled = True Then Me.TxtItCode.Focus()
            Exit Function

        End If
        Valid_Save = False

    End Function
End Class
