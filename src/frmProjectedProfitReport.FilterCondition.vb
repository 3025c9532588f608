' Builds the SQL filter and sort text for a report query from the form's selection controls.
' GetCondition returns a string array: element 0 collects predicates, each starting with " And ",
' element 1 holds the sort suffix, and every element from index 2 on comes in caption/value pairs
' that describe each applied filter for display. The form's Tag sets the column prefix and picks
' some column choices: "PPR" gives unprefixed columns, anything else prefixes "O.". Lookup boxes
' keep the picked ID in Tag and the shown name in Text, so a zero or empty Tag means that filter
' is off.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class frmProjectedProfitReport
	Inherits System.Windows.Forms.Form
	
	Private Function GetCondition(ByVal StrAlias As String) As String()
		' Two slots are fixed first, 0 for conditions and 1 for the sort text, so the first
		' caption lands at index 2; each ReDim Preserve then grows the array by one to append a
		' caption or its value.
		Dim StrCondition(1) As String
		Dim ConditonIndex As Integer
		StrCondition(0) = ""
		' The alias passed in is always replaced here, so the result depends only on the form's
		' Tag, never on the argument.
		StrAlias = "O."
		If Me.Tag = "PPR" Then
			StrAlias = ""
		End If
		' Val of an empty or non-numeric Tag is 0, so a lookup box with no picked ID adds neither
		' a clause nor a caption pair.
		If Val(txtCompany.Tag) <> 0 Then
			StrCondition(0) = StrCondition(0) & " And " & StrAlias & "CompanyID = " & Val(txtCompany.Tag)
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Company "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = txtCompany.Text
		End If
		If Val(txtBGroup.Tag) <> 0 Then
			StrCondition(0) = StrCondition(0) & " And " & StrAlias & "BuyerGroupId=" & Val(txtBGroup.Tag)
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Group "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = txtBGroup.Text
		End If
		' This buyer restriction is added on every call and gets no caption pair, so rows stay
		' limited to gblUserDet.strBuyerIds even when no buyer is picked; the value is inserted as
		' is, so it must already be a parenthesised list for the IN to parse.
		StrCondition(0) = StrCondition(0) & " And " & StrAlias & "BuyerId in " & gblUserDet.strBuyerIds
		If Val(txtBuyer.Tag) <> 0 Then
			StrCondition(0) = StrCondition(0) & " And " & StrAlias & "BuyerID=" & Val(txtBuyer.Tag)
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Buyer "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = txtBuyer.Text
		End If
		
		' The checkbox decides whether the style box is matched against Style (its text) or IPONO
		' (its Tag). The caption reads " Style " either way.
		If CheckBoxWithIPO.Checked = False Then
			If Trim(txtStyle.Text).Length > 0 Then
				' The text is split at its commas into a quoted value list, so a style typed by
				' hand filters as one picked from the list.
				StrCondition(0) = StrCondition(0) & " And " & StrAlias & "Style in ('" & Trim(txtStyle.Text).Replace("'", "''").Replace(",", "','") & "')"
				ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Style "
				ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = txtStyle.Text
			End If
		Else
			If Trim(txtStyle.Text).Length > 0 Then
				' Here the style box's Tag, not its text, supplies the list, and it is inserted
				' unquoted, so it must already hold comma-separated IPONO values.
				StrCondition(0) = StrCondition(0) & " And " & StrAlias & "IPONO in (" & Trim(txtStyle.Tag) & ")"
				ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Style "
				ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = txtStyle.Text
			End If
		End If
		
		' Index 0 of the division list stands for no filter; the chosen item's ItemData supplies
		' the DivId, while the caption shows the item's text.
		If CboDiv.SelectedIndex <> 0 Then
			StrCondition(0) = StrCondition(0) & " And " & StrAlias & "DivId = " & VB6.GetItemData(CboDiv, CboDiv.SelectedIndex)
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Gender "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = Trim(CboDiv.Text)
		End If
		If Val(txtGarment.Tag) <> 0 Then
			StrCondition(0) = StrCondition(0) & " And " & StrAlias & "GarmentID=" & Val(txtGarment.Tag)
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Garment "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = txtGarment.Text
		End If
		If Val(txtSeason.Tag) <> 0 Then
			StrCondition(0) = StrCondition(0) & " And " & StrAlias & "SeasonID=" & Val(txtSeason.Tag)
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Season "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = txtSeason.Text
		End If
		If Val(txtCountry.Tag) <> 0 Then
			StrCondition(0) = StrCondition(0) & " And " & StrAlias & "CountryId =" & Val(txtCountry.Tag)
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Country "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = txtCountry.Text
		End If
		
		If cmbgartype.Visible = True Then
			If cmbgartype.SelectedIndex > 0 Then
				' Choose is 1-based against the combo index, so index 1 gives 'W', 2 gives 'K', 3
				' gives 'L' and 4 gives 'O'; index 0 is skipped by the test above.
				StrCondition(0) = StrCondition(0) & " And " & StrAlias & "GarmentType ='" & VB.Choose(cmbgartype.SelectedIndex, "W", "K", "L", "O").ToString & "'"
				ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Garment Type "
				ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = Trim(cmbgartype.Text)
			End If
		End If
		
		If Trim(txtCurrency.Text) <> "" Then
			' Single quotes are doubled so a currency code containing a quote stays inside the SQL
			' string literal.
			StrCondition(0) = StrCondition(0) & " And " & StrAlias & "Curr = '" & Replace(Trim(txtCurrency.Text), "'", "''") & "'"
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Currency "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = txtCurrency.Text
		End If
		
		' Like the style box in IPO mode, the IPO box's Tag holds the unquoted ID list while its
		' text is only shown in the caption.
		If Trim(txtIPONO.Text).Length > 0 Then
			StrCondition(0) = StrCondition(0) & " And " & StrAlias & "IpoNo in (" & Trim(txtIPONO.Tag) & ")"
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " IpoNo "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = txtIPONO.Text
		End If
		' With neither radio button checked, no Closed clause or caption is added.
		If rbtnClosedYes.Checked = True Then
			StrCondition(0) = StrCondition(0) & " And " & StrAlias & " Closed='Y' "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Closed "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Closed "
		ElseIf rbtnClosedNo.Checked = True Then
			StrCondition(0) = StrCondition(0) & " And " & StrAlias & " Closed='N' "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Closed "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Not Closed "
		End If
		
		If cboShipMode.Visible = True Then
			If Val(cboShipMode.SelectedIndex) <> 0 Then
				StrCondition(0) = StrCondition(0) & " And " & StrAlias & "ShipMode = '" & Replace(Trim(cboShipMode.Text), "'", "''") & "'"
				ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Ship Mode "
				ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = cboShipMode.Text
			End If
		End If
		
		' The ship-type text picks the date column: DelDt, OrderDt, or otherwise ShipDateFormat
		' when Tag is "PPR" and ShipDt for other tags.
		If chkDateFilter.Checked = True Then
			Select Case cboShipType.Text
				Case "DelDt"
					' ConditonIndex is never assigned, so it stays 0 and these clauses join the
					' same condition string as all the others.
					StrCondition(ConditonIndex) = StrCondition(ConditonIndex) & " And " & StrAlias & "DelDt Between " & GetDtString(dtShipFrom) & " And " & GetDtString(dtShipTo)
				Case "OrderDt"
					StrCondition(ConditonIndex) = StrCondition(ConditonIndex) & " And " & StrAlias & "OrderDt Between " & GetDtString(dtShipFrom) & " And " & GetDtString(dtShipTo)
				Case Else
					If Me.Tag = "PPR" Then
						StrCondition(ConditonIndex) = StrCondition(ConditonIndex) & " And " & StrAlias & "ShipDateFormat Between " & GetDtString(dtShipFrom) & " And " & GetDtString(dtShipTo)
					Else
						StrCondition(ConditonIndex) = StrCondition(ConditonIndex) & " And " & StrAlias & "ShipDt Between " & GetDtString(dtShipFrom) & " And " & GetDtString(dtShipTo)
					End If
			End Select
			' The caption reads "Ship Date Between" whichever date column was chosen, and its
			' dates use the current culture's short format.
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " Ship Date Between "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = dtShipFrom.Value.ToShortDateString & " and " & dtShipTo.Value.ToShortDateString
		End If
		
		' The sort text starts with a comma, so it can only extend an ORDER BY list that already
		' names a column; with "Size" it adds OrderID with no direction.
		If cmbStyle.Text = "Size" Then
			StrOrderBy = "," & StrAlias & "OrderID"
		Else
			Dim OrderByIndex As Integer = cmborderby.FindStringExact(cmborderby.Text)
			If radSDDes.Checked = True Then
				' When the typed sort text is not in the list, or item 3 is chosen while cmbStyle
				' is "Color", only the direction is appended, so it applies to the last column
				' already in the ORDER BY list; otherwise, for example, item "DelDt" gives
				' ",O.DelDt Desc".
				If (cmborderby.SelectedIndex = 3 And cmbStyle.Text = "Color") Or OrderByIndex < 0 Then
					StrOrderBy = " Desc"
				Else
					StrOrderBy = "," & StrAlias & cmborderby.GetItemText(cmborderby.Items(OrderByIndex)) & " Desc"
				End If
			Else
				If (cmborderby.SelectedIndex = 3 And cmbStyle.Text = "Color") Or OrderByIndex < 0 Then
					StrOrderBy = " Asc"
				Else
					StrOrderBy = "," & StrAlias & cmborderby.GetItemText(cmborderby.Items(OrderByIndex)) & " Asc"
				End If
			End If
		End If
		
		If Me.Tag <> "PPR" Then
			If rbtnClosedYes.Checked Then
				StrCondition(ConditonIndex) = StrCondition(ConditonIndex) & " And " & StrAlias & "Closed = 'Y'"
			ElseIf rbtnClosedNo.Checked Then
				StrCondition(ConditonIndex) = StrCondition(ConditonIndex) & " And " & StrAlias & "Closed = 'N'"
			End If
		End If
		If Me.Tag <> "PPR" Then
			' Sample, Bulk and Job Order map to S, B and J; any other text adds no clause, yet the
			' OrderType caption pair is still appended with that text.
			If Trim(cboType.Text) = "Sample" Then
				StrCondition(0) = StrCondition(0) & " And " & StrAlias & "OrderType = 'S'"
			ElseIf Trim(cboType.Text) = "Bulk" Then
				StrCondition(0) = StrCondition(0) & " And " & StrAlias & "OrderType = 'B'"
			ElseIf Trim(cboType.Text) = "Job Order" Then
				StrCondition(0) = StrCondition(0) & " And " & StrAlias & "OrderType = 'J'"
			End If
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = " OrderType "
			ReDim Preserve StrCondition(UBound(StrCondition) + 1) : StrCondition(UBound(StrCondition)) = cboType.Text
		End If
		
		' Slot 1 is filled last with the sort text; the class field StrOrderBy also keeps that
		' text after the call returns.
		StrCondition(1) = StrOrderBy
		GetCondition = StrCondition
	End Function
End Class
