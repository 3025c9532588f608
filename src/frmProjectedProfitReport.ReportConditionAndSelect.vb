Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmProjectedProfitReport
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Builds the SQL condition string and the caption text from the form's filter controls, then
    ''' runs the report named by Me.Tag. If blnGraph is False it calls WhichReport; otherwise it
    ''' opens a FrmOrderStatus view. Every term starts with " And ", so the string never carries its
    ''' own WHERE keyword. StrAlias and StrCaption are form-level fields that GetSelect and
    ''' WhichReport also read.
    ''' </summary>
    Function ReportCond(Optional ByVal blnGraph As Boolean = False)
        Dim strCond As String = " "
        Dim strCol As String = ""
        Dim strOrderBy As String
        Dim strProd As String
        ' StrAlias prefixes most filtered columns. For tags other than OrdFabStatus and ASOR,
        ' outside graph mode, it keeps whatever value an earlier call left in it.
        If Me.Tag = "OrdFabStatus" Then
            If chkStyle.Checked = True And Me.Tag = "OrdFabStatus" Then
                StrAlias = ""
            Else
                StrAlias = "O."
            End If
        End If
        If Me.Tag = "ASOR" Then
            StrAlias = "O."
        End If
        ' Graph mode always uses the O. alias, overriding the choices above.
        If blnGraph = True Then
            StrAlias = "O."
        End If
        If CboDiv.SelectedIndex <> 0 Then
            ' The gender filter uses the item data of the selected entry, and only when it is
            ' above 0.
            If VB.Val(Microsoft.VisualBasic.Compatibility.VB6.GetItemData(CboDiv, _
                    CboDiv.SelectedIndex)) > 0 Then
                strCond = strCond & " And " & StrAlias & "DivId =" & VB.Val(Microsoft.VisualBasic.Compatibility.VB6.GetItemData(CboDiv, _
                  CboDiv.SelectedIndex))
                StrCaption = StrCaption & " Gender : " & VB.Trim(CboDiv.Text)
            End If
        End If

        ' The buyer restriction is always added, with no alias. strBuyerIds is placed straight
        ' after "in", so it must already be a parenthesized list.
        strCond = strCond & " and BuyerId in " & gblUserDet.strBuyerIds

        ' With chkStyle ticked, only the group, buyer and IPO filters apply. Ordering, date,
        ' cancel, closed and type filters are skipped, and strOrderBy stays empty.
        If chkStyle.Checked = True Then
            If VB.Val(txtBGroup.Tag) <> 0 Then
                strCond = strCond & " And " & StrAlias & "GroupBuyerID=" & VB.Val(txtBGroup.Tag)
                StrCaption = StrCaption & " Group :" & VB.Trim(txtBGroup.Text)
            End If
            If VB.Val(txtBuyer.Tag) <> 0 Then
                strCond = strCond & " And " & StrAlias & "BuyerID=" & VB.Val(txtBuyer.Tag)
                StrCaption = StrCaption & " Buyer :" & VB.Trim(txtBuyer.Text)
            End If
            ' This branch tests the visible IPO text but filters on the list stored in
            ' txtIPONO.Tag, inserted as-is inside "in (...)".
            If VB.Trim(txtIPONO.Text).Length > 0 Then
                strCond = strCond & " And " & StrAlias & "IpoNo in (" & VB.Trim(txtIPONO.Tag) & ")"
                StrCaption = StrCaption & " Ipono :" & VB.Trim(txtIPONO.Tag)
            End If
        Else
            If VB.Val(txtCompany.Tag) <> 0 Then
                strCond = strCond & " And " & StrAlias & "CompanyID = " & VB.Val(txtCompany.Tag)
                ' Company assigns StrCaption rather than appending to it, so any earlier gender
                ' text is replaced.
                StrCaption = " Company :" & VB.Trim(txtCompany.Text)
            End If
            If VB.Val(txtBGroup.Tag) <> 0 Then
                strCond = strCond & " And " & StrAlias & "GroupBuyerID=" & VB.Val(txtBGroup.Tag)
                StrCaption = StrCaption & " Group :" & VB.Trim(txtBGroup.Text)
            End If
            If VB.Val(txtBuyer.Tag) <> 0 Then
                strCond = strCond & " And " & StrAlias & "BuyerID=" & VB.Val(txtBuyer.Tag)
                StrCaption = StrCaption & " Buyer :" & VB.Trim(txtBuyer.Text)
            End If

            If VB.Trim(txtStyle.Tag).Length > 0 Then
                strCond = strCond & " And " & StrAlias & "Style in (" & VB.Trim(txtStyle.Tag) & ")"
                StrCaption = StrCaption & " Style :" & VB.Trim(txtStyle.Tag)
            End If
            If VB.Val(txtGarment.Tag) <> 0 Then
                strCond = strCond & " And " & StrAlias & "GarmentID=" & VB.Val(txtGarment.Tag)
                StrCaption = StrCaption & " Garment :" & VB.Trim(txtGarment.Text)
            End If
            If VB.Val(txtSeason.Tag) <> 0 Then
                strCond = strCond & " And " & StrAlias & "SeasonID=" & VB.Val(txtSeason.Tag)
                StrCaption = StrCaption & " Season : " & VB.Trim(txtSeason.Text)
            End If
            If VB.Val(txtCountry.Tag) <> 0 Then
                strCond = strCond & " And " & StrAlias & "CountryId =" & VB.Val(txtCountry.Tag)
                StrCaption = StrCaption & " Country : " & VB.Trim(txtCountry.Text)
            End If
            If VB.Trim(txtCurrency.Text) <> "" Then
                ' Single quotes in the currency are doubled so the value stays a valid SQL string
                ' literal.
                strCond = strCond & " And " & StrAlias & "Curr = '" & VB.Trim(txtCurrency.Text).Replace("'", "''") & "'"
                StrCaption = StrCaption & " Currency : " & VB.Trim(txtCurrency.Text)
            End If
            If VB.Trim(txtIPONO.Tag).Length > 0 Then
                strCond = strCond & " And " & StrAlias & "IpoNo in (" & VB.Trim(txtIPONO.Tag) & ")"
                StrCaption = StrCaption & " Ipono :" & VB.Trim(txtIPONO.Tag)
            End If


            If cboShipMode.Visible = True Then
                If VB.Val(cboShipMode.SelectedIndex) <> 0 Then
                    strCond = strCond & " And " & StrAlias & "ShipMode = '" & VB.Trim(cboShipMode.Text).Replace("'", "''") & "'"
                    StrCaption = StrCaption & " ShipMode: " & VB.Trim(cboShipMode.Text)
                End If
            End If
            ' cboShipType index 1 filters on DelDt. Any other index filters on H.InvDt for ASOR,
            ' or on the aliased ShipDt otherwise.
            If chkDateFilter.Checked = True Then
                Select Case cboShipType.SelectedIndex
                    Case 1
                        strCond = strCond & " And " & StrAlias & "DelDt Between " & GetDtString(dtShipFrom) & " And " & GetDtString(dtShipTo)
                        StrCaption = StrCaption & " DelDt  Between " & CDate(dtShipFrom.Text) & " to " & CDate(dtShipTo.Text)
                    Case Else
                        If Me.Tag = "ASOR" Then
                            strCond = strCond & " And H.InvDt Between " & GetDtString(dtShipFrom) & " And " & GetDtString(dtShipTo)
                            StrCaption = StrCaption & " InvDt Between " & CDate(dtShipFrom.Text) & " to " & CDate(dtShipTo.Text)
                        Else
                            strCond = strCond & " And " & StrAlias & "ShipDt Between " & GetDtString(dtShipFrom) & " And " & GetDtString(dtShipTo)
                            StrCaption = StrCaption & " Ship Date Between " & CDate(dtShipFrom.Text) & " to " & CDate(dtShipTo.Text)

                        End If
                End Select
            End If

            Dim strOrderCol As String = OrderByColumn()
            ' For ASOR the order column gets H. when the first order-by entry is chosen and O.
            ' otherwise. Example: index 0 with descending ticked gives "H." plus the column name
            ' plus " Desc".
            If Me.Tag = "ASOR" Then
                If radSDDes.Checked = True Then
                    If Trim(cmborderby.SelectedIndex) = 0 Then
                        strOrderBy = "H." & strOrderCol & " Desc"
                    Else
                        strOrderBy = "O." & strOrderCol & " Desc"
                    End If
                Else
                    If Trim(cmborderby.SelectedIndex) = 0 Then
                        strOrderBy = "H." & strOrderCol & " Asc"
                    Else
                        strOrderBy = "O." & strOrderCol & " Asc"
                    End If

                End If
            Else
                If radSDDes.Checked = True Then
                    strOrderBy = strOrderCol & " Desc"
                Else
                    strOrderBy = strOrderCol & " asc"
                End If
            End If

            ' When neither radio button is checked, no Cancelled term is added, so both values are
            ' included. The Closed pair below works the same way.
            If rdoCancelY.Checked = True Then
                strCond = strCond & " And " & StrAlias & "Cancelled = 'Y'"
                StrCaption = StrCaption & " Cancelled  = 'Yes'"
            ElseIf rdoCancelN.Checked = True Then
                strCond = strCond & " And " & StrAlias & "Cancelled = 'N'"
                StrCaption = StrCaption & " Cancelled  = 'No'"
            End If

            If rbtnClosedYes.Checked = True Then
                strCond = strCond & " And " & StrAlias & "Closed = 'Y'"
                StrCaption = StrCaption & " Closed  = 'Yes'"
            ElseIf rbtnClosedNo.Checked = True Then
                strCond = strCond & " And " & StrAlias & "Closed = 'N'"
                StrCaption = StrCaption & " Closed  = 'No'"
            End If

            ' Type text maps to the codes S, B and J. Any other text adds no OrderType term.
            If Trim(cboType.Text) = "Sample" Then
                strCond = strCond & " And " & StrAlias & "OrderType = 'S'"
                StrCaption = StrCaption & " OrderType  = 'Sample'"
            ElseIf Trim(cboType.Text) = "Bulk" Then
                strCond = strCond & " And " & StrAlias & "OrderType = 'B'"
                StrCaption = StrCaption & " OrderType  = 'Bulk'"
            ElseIf Trim(cboType.Text) = "Job Order" Then
                strCond = strCond & " And " & StrAlias & "OrderType = 'J'"
                StrCaption = StrCaption & " OrderType  = 'Job Order'"
            End If
        End If

        If Not blnGraph Then
            WhichReport(Me.Tag, strCond, StrCaption, strOrderBy)
        Else
            ' Graph mode lower-cases the tag and shows FrmOrderStatus only if its Ret flag is set
            ' after the chosen call. Otherwise it reports that no records were found.
            Dim frmOrdStatus As New FrmOrderStatus
            Dim I As Short
            Select Case LCase(VB.Trim(Me.Tag.ToString))
                Case LCase("ORDFABSTATUS")
                    If chkPending.Checked = True Then
                        strCond &= " and O.Ordered = 0  "
                    End If
                    frmOrdStatus.Tag = "OFS"
                    frmOrdStatus.FabricOrder(strCond, chkPending.Checked, "A")
                Case LCase("BOR")
                    frmOrdStatus.Tag = "BOR"
                    For I = 0 To ChkLstCol.Items.Count - 1
                        If ChkLstCol.GetItemChecked(I) = True Then
                            ' A checked column is skipped when its name already appears in
                            ' StrCaption. ShipDt and FacDelDt are converted with SQL Server style
                            ' 103 (dd/mm/yyyy), and BalQty is always left out.
                            If InStr(StrCaption, ChkLstCol.Items(I).ToString) = 0 Then
                                If LCase(ChkLstCol.Items(I).ToString) = "shipdt" Then
                                    strCol = strCol & " Convert(varchar(30),ShipDt,103) as ShipDt,"
                                ElseIf LCase(ChkLstCol.Items(I).ToString) = "facdeldt" Then
                                    strCol = strCol & " Convert(varchar(30),FacDelDt,103) as FacDelDt,"
                                ElseIf LCase(VB.Trim(ChkLstCol.Items(I).ToString)) <> "balqty" Then
                                    strCol = strCol & VB.Trim(ChkLstCol.Items(I).ToString) & ","
                                End If
                            End If
                        End If
                    Next I
                    ' These removals only match a name preceded by a comma, so such a column
                    ' listed first is kept. Every occurrence of Rate is wrapped in a numeric
                    ' conversion.
                    strCol = strCol.Replace(",Fabric", "")
                    strCol = strCol.Replace(",Counts", "")
                    strCol = strCol.Replace(",WoNo", "")
                    strCol = strCol.Replace(",Factory", "")
                    strCol = strCol.Replace("Rate", "Convert(Numeric(18,4),Rate) as Rate")
                    frmOrdStatus.ButtonPrint.Visible = False
                    frmOrdStatus.BookedOrder(strCond, strCol)
                Case LCase("POR")
                    frmOrdStatus.Tag = "POR"
                    For I = 0 To ChkLstCol.Items.Count - 1
                        If ChkLstCol.GetItemChecked(I) = True Then
                            If InStr(StrCaption, ChkLstCol.Items(I).ToString) = 0 Then
                                If LCase(ChkLstCol.Items(I).ToString) = "shipdt" Then
                                    ' The pending view renames the two date columns to Ship_Date
                                    ' and Factory_Date. Each column, including the last, keeps a
                                    ' trailing comma.
                                    strCol = strCol & " Convert(varchar(30),ShipDt,103) as Ship_Date,"
                                ElseIf LCase(ChkLstCol.Items(I).ToString) = "delvdt" Then
                                    strCol = strCol & " Convert(varchar(30),delvdt,103) as Factory_Date,"
                                ElseIf LCase(VB.Trim(ChkLstCol.Items(I).ToString)) <> "balqty" Then
                                    strCol = strCol & VB.Trim(ChkLstCol.Items(I).ToString) & ","
                                End If
                            End If
                        End If
                    Next I
                    frmOrdStatus.ButtonPrint.Visible = False
                    frmOrdStatus.PendingOrder(strCond, strCol)
            End Select
            frmOrdStatus.Text = Me.Text
            If frmOrdStatus.Ret Then
                frmOrdStatus.Show()
            Else
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            End If
        End If
    End Function

    ''' <summary>
    ''' Looks up the order-by combo's trimmed text as an exact, case-insensitive item match and
    ''' returns the stored item text. It returns "" when nothing matches.
    ''' </summary>
    Private Function OrderByColumn() As String
        Dim intIndex As Integer = cmborderby.FindStringExact(VB.Trim(cmborderby.Text))
        If intIndex < 0 Then
            Return ""
        End If
        Return cmborderby.GetItemText(cmborderby.Items(intIndex))
    End Function

    ''' <summary>
    ''' Returns the comma-separated column list for the booked-order reports. It is built from the
    ''' checked ChkLstCol items whose names do not already appear in StrCaption, with O. added for
    ''' ASOR. With nothing checked, a fixed default list is used.
    ''' </summary>
    Private Function GetSelect() As String
        Dim strCol As String
        Dim i As Short
        If UCase(Tag) = "ASOR" Then
            If ChkLstCol.CheckedIndices.Count > 0 Then
                For i = 0 To ChkLstCol.Items.Count - 1
                    If ChkLstCol.GetItemChecked(i) = True Then
                        If InStr(StrCaption, ChkLstCol.Items(i).ToString) = 0 Then
                            strCol = strCol & "O." & VB.Trim(ChkLstCol.Items(i).ToString) & ","
                        End If
                    End If
                Next i
                GetSelect = strCol
            Else
                GetSelect = "Ipono,Style,ArtNo,Garment,Qty,ShipDt"
            End If
        Else
            If ChkLstCol.CheckedIndices.Count > 0 Then
                For i = 0 To ChkLstCol.Items.Count - 1
                    If ChkLstCol.GetItemChecked(i) = True Then
                        If InStr(StrCaption, ChkLstCol.Items(i).ToString) = 0 Then
                            strCol = strCol & VB.Trim(ChkLstCol.Items(i).ToString) & ","
                        End If
                    End If
                Next i
                GetSelect = strCol
            Else
                GetSelect = "Ipono,Style,ArtNo,Garment,Qty,ShipDt"
            End If

        End If
        ' Any column containing "RATE" causes a TotalValue expression to be appended after the
        ' trailing comma, so the expression becomes the last column. Example: SOR with Style and
        ' Rate checked gives "Style,Rate,ShipQty * Rate AS TotalValue".
        If InStr(UCase(GetSelect), "RATE") > 0 Then
            Select Case UCase(Tag)
                Case "SOR"
                    GetSelect = GetSelect & "ShipQty * Rate AS TotalValue"
                Case "ASOR"
                    GetSelect = GetSelect & "O.ShipQty * O.Rate AS TotalValue"
                Case "POR"
                    GetSelect = GetSelect & " Convert(Numeric(18,2),(O.Qty-(O.ShipQty+O.CancelQty)) * O.Rate) AS TotalValue"
                Case "BOR"
                    ' BOR and BORC add TotalValue only when cmbStyle is not on its first entry.
                    ' Otherwise the trailing comma is removed below.
                    If cmbStyle.SelectedIndex <> 0 Then
                        GetSelect = GetSelect & "((A.OrderQty-CancelQty)*O.Rate) as TotalValue"
                    End If
                Case "BORC"
                    If cmbStyle.SelectedIndex <> 0 Then
                        GetSelect = GetSelect & "((A.OrderQty-CancelQty)*O.Rate) as TotalValue"
                    End If
                Case Else
                    GetSelect = GetSelect & "Qty * Rate AS TotalValue"
            End Select
            ' Removes the one trailing comma left when no TotalValue expression was appended. If
            ' every checked column was filtered out, the result is empty.
            If Microsoft.VisualBasic.Right(GetSelect, 1) = "," Then GetSelect = Microsoft.VisualBasic.Left(GetSelect, Len(GetSelect) - 1)
        Else
            If Microsoft.VisualBasic.Right(GetSelect, 1) = "," Then GetSelect = Microsoft.VisualBasic.Left(GetSelect, Len(GetSelect) - 1)
        End If

    End Function
End Class
