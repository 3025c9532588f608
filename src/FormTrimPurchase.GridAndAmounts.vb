' Looks up an existing trim purchase order and loads its header, then fills GridTrimDetails with
' spec lines and keeps each line's balance and amount, plus the order total, up to date.
' TrimPOHelp runs from the PO label click or from F2/Enter in the PO number box. It fills the
' header controls, then hands the order ID to Retrieve_Edit. GetOrderAgainstofIPONO builds a SQL
' condition from the ticked orders and the item, and LoadGrid adds source filters before calling
' USP_TrimSpec_GetOrder. LoadGrid appends the returned rows and calls CalculateAmount, which
' prices each row through AmountCalculations. Edits to PO quantity or rate trigger CalculateAmount
' again; OpType, DS and the COL* column constants are shared form state.
#Region " Imports "
Imports System.Xml
Imports System.Web.Services
Imports System.Drawing
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
#End Region
Partial Public Class FormTrimPurchase
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

    '************************************************** Help for trim po No **********************************
    Private Sub LabelPONo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelPONo.Click
        ' The label click and the F2/Enter key handler both open the same lookup.
        TrimPOHelp()

    End Sub
    Private Sub TrimPOHelp()
        '''''' Help for Trim PONo''''
        Dim StrCon As String
        ' The lookup only runs while OpType is empty; in any other mode the click or key does
        ' nothing.
        If OpType = "" Then
            ' A zero or blank tag adds no filter; each fragment begins with " And" so it can
            ' follow an existing condition.
            If Val(TextBoxCompany.Tag) Then
                StrCon = StrCon & " And C.CompanyID = " & Val(TextBoxCompany.Tag)
            End If
            If Val(TextBoxVendor.Tag) Then
                StrCon = StrCon & " And H.Vendor_Id = " & Val(TextBoxVendor.Tag)
            End If

            Dim objSearch As clsGblSearch = New clsGblSearch()
            Dim Value As clsGblSearch.TrimPOType = New clsGblSearch.TrimPOType
            Value = objSearch.TrimsPOHelp(Trim(TextBoxPONo.Text), StrCon, True)
            With Value
                ' The header controls change only when the search reports a selection; cancelling
                ' leaves the form as it was.
                If .Ret = True Then
                    TextBoxPONo.Text = Trim(.PurNo)
                    TextBoxPONo.Tag = Val(.Trim_Po_ID)
                    DateTimePickerPODate.Value = Trim(.PoDt)
                    DateTimePickerDelDate.Text = Trim(.DelDt)
                    TextBoxCurrency.Text = Trim(.Curr)
                    TextBoxVendor.Text = Trim(.Vendor)
                    TextBoxVendor.Tag = Val(.vendorId)
                    TextBoxCompany.Text = Trim(.Company)
                    TextBoxCompany.Tag = Val(.CompanyId)
                    ComboBoxSource.Text = Trim(.Source)
                    ' A PO type other than R or A, or a purchase type other than O or G, leaves
                    ' the current radio selection unchanged.
                    If Trim(.PoType) = "R" Then
                        RatioButtonRegular.Checked = True
                    ElseIf Trim(.PoType) = "A" Then
                        RatioButtonAddition.Checked = True
                    End If
                    If Trim(.PurType) = "O" Then
                        RadioButtonOrder.Checked = True
                    ElseIf Trim(.PurType) = "G" Then
                        RadioButtonGeneral.Checked = True
                    End If

                    objSearch = Nothing
                    Value = Nothing
                    ' The lines are retrieved only after the header is filled, using the ID just
                    ' stored in the tag. The PO box is then locked so the loaded order cannot be
                    ' swapped by retyping.
                    Retrieve_Edit(Val(TextBoxPONo.Tag))
                    ToolbarWhenEditOrDelete(tbrGeneral)
                    TextBoxPONo.Enabled = False

                End If

            End With
        End If

    End Sub

    '********************************************************************************************************
    '*
    '*  GetOrderAgainstofIPONO     Function Which gets the IPONO values from the Grid
    '*                             displayed in the multiselect option
    '*
    '********************************************************************************************************

    Private Sub GetOrderAgainstofIPONO()
        Dim ds1 As DataSet
        Dim serv As New WovenServ.WovenService
        ds1 = New DataSet
        Dim xmlDSStr As String
        Dim X As XmlDocument = New XmlDocument
        Dim I As Integer
        Dim StrIPONo As String = ""
        Dim StrCondi As String = ""
        Dim StrOrderno As String = ""
        Try
            ' Column 1 holds 1 for a ticked order and column 2 holds its IPO number. For example,
            ' ticking 12 and 15 builds "12,15,", which is trimmed to " And H.IPONo IN (12,15)".
            For I = 0 To GridMultipleOrder.MaxRows
                With GridMultipleOrder
                    .Row = I + 1
                    .Col = 1
                    If Val(.Text) = 1 Then
                        .Col = 2
                        StrIPONo = StrIPONo & Val(.Text) & ","
                    End If


                End With
            Next
            If Len(Trim(StrIPONo)) > 0 Then
                StrIPONo = Microsoft.VisualBasic.Left(Trim(StrIPONo), Len(Trim(StrIPONo)) - 1)
                StrCondi = StrCondi & " And H.IPONo IN (" & StrIPONo & ")"
            End If
            ' For Regular orders, only specs whose estimate still exceeds the ordered quantity are
            ' returned.
            If RatioButtonRegular.Checked = True Then
                StrCondi = StrCondi & " and S.Estimate-S.Ordered>0 "
            End If
            ' The item description is quoted, with embedded single quotes doubled so the SQL
            ' literal stays intact.
            If Trim(TextBoxItem.Text) <> "" Then
                StrCondi = StrCondi & " and T.ItemDesc ='" & Replace(Trim(TextBoxItem.Text), "'", "''") & "'"
            End If

            LoadGrid(StrCondi)
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub


    '********************************************************************************************************
    '*
    '*  LoadGrid		      Function Which Loads Trims values in the grid
    '*
    '********************************************************************************************************


    Private Function LoadGrid(ByVal Strcond As String)
        Dim serv As New WovenServ.WovenService
        Dim xmlDSStr As String
        Dim X As XmlDocument = New XmlDocument
        Dim SqlParam As New WovenServ.SqlParameter
        Dim StrTempvalue As String
        Dim SQLParamArr() As WovenServ.SqlParameter
        ' The exclusion list starts with 0, so it is never empty and always ends in a comma before
        ' the trim.
        StrTempvalue = " And S.Spno Not in (0,"
        If Val(TextBoxItem.Tag) <> 0 Then
            Strcond = Strcond & " And T.Typeid=" & Val(TextBoxItem.Tag)
        End If

        ' Source index 0 selects the LS/LFS family and any other index selects IS/IBS/IFS. Source
        ' type 0 means the whole family, and higher indexes pick one code. An unmatched index adds
        ' no source filter.
        If ComboBoxSource.SelectedIndex = 0 Then
            If ComboBoxSourceType.SelectedIndex = 0 Then
                Strcond = Strcond & " and S.Source in('LS','LFS')"
            ElseIf ComboBoxSourceType.SelectedIndex = 1 Then
                Strcond = Strcond & " and S.Source='LS' "
            ElseIf ComboBoxSourceType.SelectedIndex = 2 Then
                Strcond = Strcond & " and S.Source='LFS' "
            End If
        Else
            If ComboBoxSourceType.SelectedIndex = 0 Then
                Strcond = Strcond & " and S.Source in('IS','IBS','IFS')"
            ElseIf ComboBoxSourceType.SelectedIndex = 1 Then
                Strcond = Strcond & " and S.Source='IS' "
            ElseIf ComboBoxSourceType.SelectedIndex = 2 Then
                Strcond = Strcond & " and S.Source='IBS' "
            ElseIf ComboBoxSourceType.SelectedIndex = 3 Then
                Strcond = Strcond & " and S.Source='IFS' "
            End If
        End If
        With GridTrimDetails
            Dim k As Integer
            ' Each grid row's column 1 tag holds the spec number placed there by an earlier load.
            ' Excluding these keeps reloads from duplicating lines: tags 7 and 9 give " And S.Spno
            ' Not in (0,7,9)".
            For k = 1 To GridTrimDetails.MaxRows
                .Row = k
                .Col = 1
                If Val(.CellTag) <> 0 Then
                    StrTempvalue = StrTempvalue & Val(.CellTag) & ","
                End If
            Next
        End With
        ' This drops the trailing comma and closes the list.
        StrTempvalue = Microsoft.VisualBasic.Left(StrTempvalue, StrTempvalue.Length - 1) & ")"
        Strcond = Strcond & StrTempvalue

        ' The entire assembled condition goes to the procedure as a single string parameter.
        SqlParam.DbType = WovenServ.DbType.String
        SqlParam.ParameterName = "@StrCond "
        SqlParam.Value = Strcond
        ReDim SQLParamArr(0)
        SQLParamArr(0) = SqlParam
        xmlDSStr = serv.FillDatasetFromProcedure("USP_TrimSpec_GetOrder ", SQLParamArr).OuterXml
        Dim i, j As Integer
        X.LoadXml(xmlDSStr)
        ' DS is the form-level dataset and is replaced on every load. A missing result, no tables
        ' or no rows shows the filter message and leaves the grid untouched.
        DS = modCommon.cnvtToDs(X)
        If DS Is Nothing Then
            MessageBox.Show(CommonMessages.MsgPurchaseFilter, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Function
        ElseIf DS.Tables.Count = 0 Then
            MessageBox.Show(CommonMessages.MsgPurchaseFilter, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Function
        ElseIf DS.Tables(0).Rows.Count = 0 Then
            MessageBox.Show(CommonMessages.MsgPurchaseFilter, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Function
        Else
            Try
                If DS Is Nothing Then
                    Exit Try
                End If
                If DS.Tables.Count = 0 Then
                    Exit Try
                End If
                If DS.Tables(0).Rows.Count = 0 Then
                    Exit Try
                End If
                ' New rows are appended after the existing ones, and j1 walks the result rows from
                ' 0. With 3 rows present and 2 returned, MaxRows becomes 5 and rows 4 and 5 take
                ' result rows 0 and 1.
                Dim PrevRow As Integer = 1
                Dim j1 As Integer = 0
                If GridTrimDetails.MaxRows <> 0 Then
                    PrevRow = GridTrimDetails.MaxRows + 1
                End If

                With GridTrimDetails
                    GridTrimDetails.MaxRows = GridTrimDetails.MaxRows + DS.Tables(0).Rows.Count
                    For i = PrevRow To GridTrimDetails.MaxRows
                        .Row = i
                        .Col = 1
                        ' The value 1 and the Spno tag in column 1 are what the exclusion loop
                        ' reads on the next load.
                        .Text = 1

                        .CellTag = Val(DS.Tables(0).Rows(j1).Item("Spno"))


                        .Col = 2
                        .Text = Trim(DS.Tables(0).Rows(j1).Item("Style"))
                        ' Column 2 shows the style but carries the TrimId in its cell tag.
                        .CellTag = Val(DS.Tables(0).Rows(j1).Item("TrimId"))

                        .Col = 3
                        .Text = Trim(DS.Tables(0).Rows(j1).Item("ItemDesc"))

                        .Col = 4
                        .Text = Trim(DS.Tables(0).Rows(j1).Item("Sizes"))

                        .Col = 5
                        .Text = Trim(DS.Tables(0).Rows(j1).Item("Color"))

                        .Col = 6
                        .Text = Trim(DS.Tables(0).Rows(j1).Item("ItStyle"))

                        .Col = 7
                        .Text = Format(Val(DS.Tables(0).Rows(j1).Item("StockQty")), "#0.00")

                        .Col = 8
                        .Text = Format(Val(DS.Tables(0).Rows(j1).Item("Estimate")), "#0.000")

                        ' The cell type and right alignment apply to the column 8 cell, set before
                        ' moving on to column 9.
                        .CellType = 5
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        .Col = 9


                        ' Outside New mode, column 9 excludes this order's own quantity, because
                        ' that quantity is shown in COLPOQTY instead. In New mode, ordered is
                        ' shown as is and the PO quantity is proposed from BalQty.
                        If OpType <> "New" Then
                            .Text = Format(Val(DS.Tables(0).Rows(j1).Item("Ordered")) - Val(DS.Tables(0).Rows(j1).Item("PoQty")), "#0.000")
                        Else
                            .Text = Format(Val(DS.Tables(0).Rows(j1).Item("Ordered")), "#0.000")
                        End If
                        .Col = COLPOQTY
                        GridTrimDetails.TypeNumberDecPlaces = 3
                        If OpType = "New" Then
                            .Text = Format(Val(DS.Tables(0).Rows(j1).Item("BalQty")), "#0.000")
                        Else
                            .Text = Val(DS.Tables(0).Rows(j1).Item("PoQty"))
                        End If
                        .BackColor = Color.White
                        .Col = COLUOM
                        .Text = Trim(DS.Tables(0).Rows(j1).Item("QtyUOMCode"))
                        .CellTag = Val(DS.Tables(0).Rows(j1).Item("Qty_UomId"))

                        .Col = COLBALQTY
                        ' This balance is provisional; CalculateAmount below rewrites every
                        ' balance from estimate, ordered and PO quantity.
                        If OpType = "New" Then
                            .Text = Format(0, "#0.000")
                        Else
                            .Text = Format(((Val(DS.Tables(0).Rows(j1).Item("BalQty")))), "#0.000")
                        End If


                        .Col = COLRATE
                        .Text = Format(Val(DS.Tables(0).Rows(j1).Item("Rate")), "#0.000")
                        .BackColor = Color.White
                        .Col = COLRATEUOM
                        .Text = Trim(DS.Tables(0).Rows(j1).Item("RateUOMCode"))
                        .CellTag = Val(DS.Tables(0).Rows(j1).Item("Rate_UomId"))


                        .Col = COLAMOUNT
                        ' This amount prices the Ordered quantity, but CalculateAmount replaces it
                        ' with the PO quantity times the rate.
                        .Text = Format(Val(AmountCalculations(Val(DS.Tables(0).Rows(j1).Item("Rate_UomId")), Val(DS.Tables(0).Rows(j1).Item("Qty_UOMID")), (Val(DS.Tables(0).Rows(j1).Item("Ordered"))), Val(DS.Tables(0).Rows(j1).Item("Rate")))), "#0.000")

                        .Col = COLAMOUNT + 1
                        .Text = Trim(DS.Tables(0).Rows(j1).Item("Remarks"))
                        .BackColor = Color.White
                        j1 = j1 + 1
                    Next i


                End With


                ' Recalculation covers every grid row, not just the appended ones, and also
                ' refreshes the total.
                CalculateAmount()

            Catch Excep As Exception
                MsgBox(Excep.Message, MsgBoxStyle.Information, Me.Text)

            End Try
        End If
    End Function


    '********************************************************************************************************
    '*
    '*  CalculateAmount                 Function Which used to Calculate the amount value
    '*
    '********************************************************************************************************

    Private Sub CalculateAmount()
        ' For each row, balance is estimate (col 8) minus ordered (col 9) plus PO quantity.
        ' Estimate 100, ordered 30 and PO 50 give 20.000. The amount is rounded to two places and
        ' added to the total.
        Dim EstimatedQty, OrderedQty, Qty, Rate, Amount, TotAmount As Double
        Dim UomId, RateUomId As Integer
        Dim k As Integer
        With GridTrimDetails
            For k = 1 To GridTrimDetails.MaxRows
                .Row = k
                .Col = 8
                EstimatedQty = Val(.Text)
                .Col = 9
                OrderedQty = Val(.Text)
                .Col = COLPOQTY
                ' Formatting before assigning to Double rounds the quantity and rate to three
                ' decimals.
                Qty = Format(Val(.Text), "#0.000")
                .Col = COLBALQTY
                .Text = Format(EstimatedQty - (OrderedQty + Qty), "#0.000")
                .Col = COLUOM
                UomId = Val(.CellTag)

                .Col = COLRATE
                Rate = Format(Val(.Text), "#0.000")
                .Col = COLRATEUOM
                RateUomId = Val(.CellTag)

                .Col = COLAMOUNT
                .Text = Format(Val(AmountCalculations(RateUomId, UomId, Qty, Rate)), "#0.00")

                TotAmount = TotAmount + Format(Val(.Text), "#0.00")
            Next
        End With
        TextBoxTotalAmount.Text = Format(TotAmount, "#0.00")
    End Sub

    ''' <summary>
    ''' Callers pass the rate UOM as the base and the quantity UOM as the target. The whole
    ''' conversion table is fetched on every call, so each grid row costs one service query.
    ''' </summary>
    Private Function AmountCalculations(ByVal IntBaseId As Integer, ByVal IntTargetId As Double, ByVal dblTotQty As Double, ByVal dblCons As Double) As Double
        Dim DrFound() As DataRow
        Dim StrSql, StrDs As String
        Dim intConValue As Double
        Dim StrConOpr As String
        Dim ds As New DataSet
        Dim objserv As New WovenServ.WovenService

        StrSql = " select UOMConverterId,Base_UOMID,Target_UOMId,ToConvertOpr,ToConvertValue  from tblUOMConvertMst "
        StrDs = objserv.ExecuteQuery(StrSql).OuterXml
        ds = modCommon.GetDataSet(StrDs, "")
        If ds.Tables.Count > 0 Then
            ' Only the first matching conversion row is used; without one, the operator and value
            ' fall back to empty and zero.
            DrFound = ds.Tables(0).Select("Base_UOMID ='" & IntBaseId & "' And Target_UOMId='" & IntTargetId & "'")
            If DrFound.Length > 0 Then
                intConValue = DrFound(0)("ToConvertValue")
                StrConOpr = DrFound(0)("ToConvertOpr")
            Else
                intConValue = 0
                StrConOpr = ""
            End If
        End If

        ' The checks run in order, so a zero quantity or rate gives 0 before any conversion is
        ' considered.
        If dblCons = 0 Or dblTotQty = 0 Then
            Return 0
        ElseIf (Val(IntBaseId) = Val(IntTargetId)) Or Val(IntBaseId) = 0 Then
            Return Format(Val(dblTotQty * dblCons), "0.000") 'No Need to calculate
        ElseIf LCase(StrConOpr) = "x" And intConValue <> 0 Then
            Return Format(Val(dblCons * dblTotQty) * intConValue, "#0.000") 'Multiplication
        ElseIf LCase(StrConOpr) = "/" And intConValue <> 0 Then
            Return Format(Val(dblCons * dblTotQty) / intConValue, "#0.000") 'Division
        Else
            Return Format(0, "0.000")
        End If


    End Function


    '********************************************************************************************************
    '*
    '*  GridTrimDetails_EditChange		      Function Used of EditChange property 
    '*
    '********************************************************************************************************
    Private Sub GridTrimDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridTrimDetails.EditChange
        Dim ChgCol As Integer
        With GridTrimDetails
            ChgCol = .ActiveCol
            ' Every keystroke in the PO quantity or rate column recalculates all rows, including
            ' one conversion query per row.
            If ChgCol = COLPOQTY Or ChgCol = COLRATE Then
                CalculateAmount()
            End If
        End With

    End Sub

    Private Sub TextBoxPONo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxPONo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            TrimPOHelp()
        End If
    End Sub

    Private Sub TextBoxPONo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxPONo.KeyUp
        ' Clearing the PO number also clears its tag, so no stale order ID remains.
        If Len(Trim(TextBoxPONo.Text)) = 0 Then
            TextBoxPONo.Tag = ""

        End If

    End Sub
End Class
