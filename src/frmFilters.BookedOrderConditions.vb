' Builds the filter for booked-order queries from the state of this form's controls. GetCondition
' checks each filter control in a fixed order. For each active filter it appends an " And ..."
' clause to one SQL fragment and, for most filters, a caption/value pair. It also sets the form's
' StrOrderBy from the sort controls. The form's Tag picks the column prefix, and for "PPR" it
' changes the ship-date column and drops the closed and order-type filters.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns index 0 as the WHERE fragment, index 1 as the sort suffix, and from index 2 onward
    ''' alternating captions and display values. For example, with only a company picked: {" And
    ''' O.CompanyID = 5 And O.BuyerId in ...", sortText, " Company ", companyName}.
    ''' </summary>
    Private Function GetCondition(ByVal StrAlias As String) As String()
        Dim FStr(1) As String
        FStr(0) = ""

        'set the Orders for All the queries
        StrAlias = "O."

        ' The prefix comes from the form's Tag: "O." normally, and unprefixed column names in
        ' "PPR" mode.
        If Me.Tag = "PPR" Then StrAlias = ""

        ' The Tag holds the picked record's numeric ID. Val turns an empty or non-numeric Tag into
        ' 0, meaning no filter. Each active filter grows the array by two slots: caption, then
        ' visible text.
        If Val(txtCompany.Tag) <> 0 Then
            FStr(0) = FStr(0) & " And " & StrAlias & "CompanyID = " & Val(txtCompany.Tag)
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " Company "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = txtCompany.Text
        End If

        If Val(txtBGroup.Tag) <> 0 Then
            FStr(0) = FStr(0) & " And " & StrAlias & "BuyerGroupId=" & Val(txtBGroup.Tag)
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " Group "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = txtBGroup.Text
        End If

        ' Added every time and without a caption pair, so index 0 is never empty.
        FStr(0) = FStr(0) & " And " & StrAlias & "BuyerId in " & gblUserDet.strBuyerIds

        If Val(txtBuyer.Tag) <> 0 Then
            FStr(0) = FStr(0) & " And " & StrAlias & "BuyerID=" & Val(txtBuyer.Tag)
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " Buyer "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = txtBuyer.Text
        End If


        ' Presence is judged on the Text, but the IN list comes from the Tag, so the Tag must hold
        ' the formatted list whenever the box is filled.
        If Trim(txtStyle.Text).Length > 0 Then
            FStr(0) = FStr(0) & " And " & StrAlias & "Style in (" & Trim(txtStyle.Tag) & ")"
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " Style "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = txtStyle.Text
        End If

        ' Entry 0 means no filter; otherwise the item's stored data is used as the ID.
        If CboDiv.SelectedIndex <> 0 Then
            FStr(0) = FStr(0) & " And " & StrAlias & "DivId = " & VB6.GetItemData(CboDiv, CboDiv.SelectedIndex)
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " Gender "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = Trim(CboDiv.Text)
        End If

        If Val(txtGarment.Tag) <> 0 Then
            FStr(0) = FStr(0) & " And " & StrAlias & "GarmentID=" & Val(txtGarment.Tag)
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " Garment "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = txtGarment.Text
        End If

        If Val(txtSeason.Tag) <> 0 Then
            FStr(0) = FStr(0) & " And " & StrAlias & "SeasonID=" & Val(txtSeason.Tag)
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " Season "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = txtSeason.Text
        End If

        If Val(txtCountry.Tag) <> 0 Then
            FStr(0) = FStr(0) & " And " & StrAlias & "CountryId =" & Val(txtCountry.Tag)
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " Country "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = txtCountry.Text
        End If
        If cmbgartype.Visible Then
            If cmbgartype.SelectedIndex > 0 Then
                ' Choose is 1-based: index 1 gives 'W', 2 'K', 3 'L', 4 'O'.
                FStr(0) = FStr(0) & " And " & StrAlias & "GarmentType ='" & Choose(cmbgartype.SelectedIndex, "W", "K", "L", "O").ToString & "'"
                ReDim Preserve FStr(UBound(FStr) + 1)
                FStr(UBound(FStr)) = " Garment Type "
                ReDim Preserve FStr(UBound(FStr) + 1)
                FStr(UBound(FStr)) = Trim(cmbgartype.Text)
            End If
        End If

        If Trim(txtCurrency.Text) <> "" Then
            ' Single quotes are doubled so the text stays inside the SQL string literal.
            FStr(0) = FStr(0) & " And " & StrAlias & "Curr = '" & Replace(Trim(txtCurrency.Text), "'", "''") & "'"
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " Currency "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = txtCurrency.Text
        End If

        If Trim(txtIPONO.Text).Length > 0 Then
            FStr(0) = FStr(0) & " And " & StrAlias & "IpoNo in (" & Trim(txtIPONO.Tag) & ")"
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " IpoNo "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = txtIPONO.Text
        End If

        If cboShipMode.Visible = True Then
            If Val(cboShipMode.SelectedIndex) <> 0 Then
                FStr(0) = FStr(0) & " And " & StrAlias & "ShipMode = '" & Replace(Trim(cboShipMode.Text), "'", "''") & "'"
                ReDim Preserve FStr(UBound(FStr) + 1)
                FStr(UBound(FStr)) = " Ship Mode "
                ReDim Preserve FStr(UBound(FStr) + 1)
                FStr(UBound(FStr)) = cboShipMode.Text
            End If
        End If

        If chkDateFilter.Checked = True Then
            Dim StrFld As String = cboShipType.Text
            ' DelDt or OrderDt are used by name; otherwise the column is ShipDateFormat in PPR
            ' mode and ShipDt elsewhere. The caption says Ship Date either way.
            If StrFld = "DelDt" Then
                FStr(0) = FStr(0) & " And " & StrAlias & "DelDt Between " & GetDtString(dtShipFrom) & " And " & GetDtString(dtShipTo)
            ElseIf StrFld = "OrderDt" Then
                FStr(0) = FStr(0) & " And " & StrAlias & "OrderDt Between " & GetDtString(dtShipFrom) & " And " & GetDtString(dtShipTo)
            ElseIf Me.Tag = "PPR" Then
                FStr(0) = FStr(0) & " And " & StrAlias & "ShipDateFormat Between " & GetDtString(dtShipFrom) & " And " & GetDtString(dtShipTo)
            Else
                FStr(0) = FStr(0) & " And " & StrAlias & "ShipDt Between " & GetDtString(dtShipFrom) & " And " & GetDtString(dtShipTo)
            End If
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " Ship Date Between "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = dtShipFrom.Value.ToShortDateString & " and " & dtShipTo.Value.ToShortDateString
        End If
        'For Ordering Let us check the Which OrderBy to be selected
        'Use this condition For Size Quantity
        ' For Bulk PO Also This Style we are keeping
        If cmbStyle.Text = "Size" Then
            ' The Size layout always sorts by order ID. The leading comma makes each suffix extend
            ' a sort list rather than start one.
            StrOrderBy = "," & StrAlias & "OrderID"
        Else

            If radSDDes.Checked Then
                ' Sort index 3 in the Color layout emits only a direction, applying to whatever
                ' column precedes it. Otherwise the combo text is the column, e.g. ",O.ShipDt
                ' Desc".
                If cmborderby.SelectedIndex = 3 And cmbStyle.Text = "Color" Then
                    StrOrderBy = " Desc"
                Else
                    StrOrderBy = "," & StrAlias & cmborderby.Text & " Desc"

                End If

            Else

                If cmborderby.SelectedIndex = 3 And cmbStyle.Text = "Color" Then
                    StrOrderBy = " Asc"
                Else
                    StrOrderBy = "," & StrAlias & cmborderby.Text & " Asc"

                End If

            End If
        End If


        If Me.Tag <> "PPR" Then
            ' With neither radio checked, both open and closed orders are included.
            If rbtnClosedYes.Checked = True Then
                FStr(0) = FStr(0) & " And " & StrAlias & "Closed = 'Y'"
            ElseIf rbtnClosedNo.Checked = True Then
                FStr(0) = FStr(0) & " And " & StrAlias & "Closed = 'N'"
            End If
        End If
        If Me.Tag <> "PPR" Then
            If Trim(cboType.Text) = "Sample" Then
                FStr(0) = FStr(0) & " And " & StrAlias & "OrderType = 'S'"
            ElseIf Trim(cboType.Text) = "Bulk" Then
                FStr(0) = FStr(0) & " And " & StrAlias & "OrderType = 'B'"
            ElseIf Trim(cboType.Text) = "Job Order" Then
                FStr(0) = FStr(0) & " And " & StrAlias & "OrderType = 'J'"
            End If
            ' The pair is added on every non-PPR run, even when no OrderType clause was written.
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = " OrderType "
            ReDim Preserve FStr(UBound(FStr) + 1)
            FStr(UBound(FStr)) = cboType.Text
        End If
        ' Slot 1, reserved at declaration, is filled last with the sort suffix.
        FStr(1) = StrOrderBy
        Return FStr
    End Function


End Class
