Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms
Partial Public Class frmFilters
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Builds a WHERE fragment in strCond and a readable summary in StrCaption from the filter
	''' controls. With blnGraph False both go to WhichReport; with blnGraph True they drive a
	''' FrmOrderStatus loader. strCond starts as a single space and every condition begins with "
	''' And", so the fragment must follow an existing condition. No value is ever assigned to the
	''' function result.
	''' </summary>
	Function ReportCond(Optional ByVal blnGraph As Boolean = False)
		Dim strCond As String = " "
		Dim strOrderBy, sCaption As String
		Dim SQLSTR As String
		' StrCaption is a shared field reset on each call. GetSelect later reads it to skip
		' columns whose names appear in it, so ReportCond has to run first.
		StrCaption = ""
		' Sets the column prefix: OrdFabStatus in style mode uses no alias and otherwise "O.".
		' ASOR and graph mode then force "O.". For any other tag StrAlias keeps whatever value it
		' already had.
		If Me.Tag = "OrdFabStatus" Then
			If chkStyle.Checked And Me.Tag = "OrdFabStatus" Then StrAlias = "" Else StrAlias = "O."
		End If
		If Me.Tag = "ASOR" Then StrAlias = "O."
		If blnGraph = True Then StrAlias = "O."

		' Index 0 of CboDiv counts as no choice, and a division filter is added only when the item
		' data is positive.
		If CboDiv.SelectedIndex <> 0 Then
			If Val(VB6.GetItemData(CboDiv, CboDiv.SelectedIndex)) > 0 Then
				strCond = strCond & " And " & StrAlias & "DivId =" & Val(VB6.GetItemData(CboDiv, CboDiv.SelectedIndex))
				StrCaption = StrCaption & " Gender : " & Trim(CboDiv.Text)
			End If
		End If
		' The user's buyer restriction is added in every mode and without an alias. strBuyerIds
		' follows "in" directly, so it must carry its own parentheses.
		strCond = strCond & " and BuyerId in " & gblUserDet.strBuyerIds
		' Style mode applies only the group, buyer and IPO filters. Ordering, dates, cancel, close
		' and order type belong to the other branch, so strOrderBy stays Nothing here.
		If Me.chkStyle.Checked = True Then 'b
			' Lookup boxes hold the chosen id in Tag. An empty Tag gives Val 0, so no condition is
			' added.
			If Val(txtBGroup.Tag) <> 0 Then
				strCond = strCond & " And " & StrAlias & "GroupBuyerID=" & Val(txtBGroup.Tag)
				StrCaption = StrCaption & " Group :" & Trim(txtBGroup.Text)
			End If

			If Val(txtBuyer.Tag) <> 0 Then
				strCond = strCond & " And " & StrAlias & "BuyerID=" & Val(txtBuyer.Tag)
				StrCaption = StrCaption & " Buyer :" & Trim(txtBuyer.Text)
			End If
			' The check uses the box text, but the condition uses Tag as the IN list. Tag must
			' already hold a comma-separated list.
			If Trim(txtIPONO.Text).Length > 0 Then
				strCond = strCond & " And " & StrAlias & "IpoNo in (" & Trim(txtIPONO.Tag) & ")"
				StrCaption = StrCaption & " Ipono :" & Trim(txtIPONO.Tag)
			End If
		Else
			If Val(txtCompany.Tag) <> 0 Then
				strCond = strCond & " And " & StrAlias & "CompanyID = " & Val(txtCompany.Tag)
				StrCaption = StrCaption & " Company :" & Trim(txtCompany.Text)
			End If
			If Val(txtBGroup.Tag) <> 0 Then
				strCond = strCond & " And " & StrAlias & "GroupBuyerID=" & Val(txtBGroup.Tag)
				StrCaption = StrCaption & " Group :" & Trim(txtBGroup.Text)
			End If
			If Val(txtBuyer.Tag) <> 0 Then
				strCond = strCond & " And " & StrAlias & "BuyerID=" & Val(txtBuyer.Tag)
				StrCaption = StrCaption & " Buyer :" & Trim(txtBuyer.Text)
			End If
			' The style Tag is inserted unchanged as an IN list. Currency below doubles quotes
			' instead, so O'B becomes 'O''B'.
			If Trim(txtStyle.Tag).Length > 0 Then
				strCond = strCond & " And " & StrAlias & "Style in (" & Trim(txtStyle.Tag) & ")"
				StrCaption = StrCaption & " Style :" & Trim(txtStyle.Tag)
			End If
			If Val(txtGarment.Tag) <> 0 Then
				strCond = strCond & " And " & StrAlias & "GarmentID=" & Val(txtGarment.Tag)
				StrCaption = StrCaption & " Garment :" & Trim(txtGarment.Text)
			End If
			If Val(txtSeason.Tag) <> 0 Then
				strCond = strCond & " And " & StrAlias & "SeasonID=" & Val(txtSeason.Tag)
				StrCaption = StrCaption & " Season : " & Trim(txtSeason.Text)
			End If
			If Val(txtCountry.Tag) <> 0 Then
				strCond = strCond & " And " & StrAlias & "CountryId =" & Val(txtCountry.Tag)
				StrCaption = StrCaption & " Country : " & Trim(txtCountry.Text)
			End If
			If Trim(txtCurrency.Text) <> "" Then
				strCond = strCond & " And " & StrAlias & "Curr = '" & Replace(Trim(txtCurrency.Text), "'", "''") & "'"
				StrCaption = StrCaption & " Currency : " & Trim(txtCurrency.Text)
			End If
			If Trim(txtIPONO.Tag).Length > 0 Then
				strCond = strCond & " And " & StrAlias & "IpoNo in (" & Trim(txtIPONO.Tag) & ")"
				StrCaption = StrCaption & " Ipono :" & Trim(txtIPONO.Tag)
			End If
			' Ship mode filters only while the combo is visible and an item after the first is
			' chosen.
			If cboShipMode.Visible = True Then
				If Val(cboShipMode.SelectedIndex) <> 0 Then
					strCond = strCond & " And " & StrAlias & "ShipMode = '" & Replace(Trim(cboShipMode.Text), "'", "''") & "'"
					StrCaption = StrCaption & " ShipMode: " & Trim(cboShipMode.Text)
				End If
			End If
			If chkDateFilter.Checked = True Then
			End If
			If chkDateFilter.Checked = True Then
				' Index 1 filters on delivery date. Any other index filters on H.InvDt for ASOR,
				' giving " And H.InvDt Between <from> And <to>", and on ship date otherwise. The
				' bounds are the strings GetDtString builds from the two pickers.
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

			' For ASOR, the first sort item takes the H. prefix and every other item takes O., so
			' item "ShipDt" with descending order gives "O.ShipDt Desc". Trim turns SelectedIndex
			' into a string, which is compared with 0 under Option Strict Off.
			If Me.Tag = "ASOR" Then
				If radSDDes.Checked = True Then
					If Trim(cmborderby.SelectedIndex) = 0 Then
						strOrderBy = "H." & Me.cmborderby.Text & " Desc"
					Else
						strOrderBy = "O." & Me.cmborderby.Text & " Desc"
					End If

				Else
					If Trim(cmborderby.SelectedIndex) = 0 Then
						strOrderBy = "H." & Me.cmborderby.Text & " Asc"
					Else
						strOrderBy = "O." & Me.cmborderby.Text & " Asc"
					End If
				End If
			Else
				If radSDDes.Checked = True Then
					strOrderBy = Me.cmborderby.Text & " Desc"
				Else
					strOrderBy = Me.cmborderby.Text & " asc"
				End If
			End If

			' With neither radio checked, no cancelled condition is added, so the filter has three
			' states.
			If rdoCancelY.Checked = True Then
				strCond = strCond & " And " & StrAlias & "Cancelled = 'Y'"
				StrCaption = StrCaption & " Cancelled  = 'Yes'"
			ElseIf rdoCancelN.Checked = True Then
				strCond = strCond & " And " & StrAlias & "Cancelled = 'N'"
				StrCaption = StrCaption & " Cancelled  = 'No'"
			End If

			If rbtnClosedYes.Checked = True Then
				strCond = strCond & " And " & StrAlias & "Closed = 'Y'"
				StrCaption = StrCaption & " Cancelled  = 'Yes'"
			ElseIf rbtnClosedNo.Checked = True Then
				strCond = strCond & " And " & StrAlias & "Closed = 'N'"
				StrCaption = StrCaption & " Cancelled  = 'No'"
			End If


			' The order type text maps to the codes S, B and J. Any other text, such as a blank
			' entry, adds no condition.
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
		End If '!b

		' Graph mode picks a loader from the lower-cased Tag. The form is shown only if frm.Ret is
		' True after loading.
		If blnGraph = False Then
			WhichReport(Me.Tag, strCond, StrCaption, strOrderBy)
		Else
			Dim frm As New FrmOrderStatus
			Dim tmpTag As String
			tmpTag = LCase(Trim(Me.Tag.ToString))
			Select Case tmpTag
				Case LCase("ORDFABSTATUS")
					' The pending condition always uses the O. alias, whatever StrAlias holds.
					If chkPending.Checked = True Then
						strCond = strCond + " and O.Ordered = 0  "
					End If
					frm.Tag = "OFS"
					Dim strfabcolumn, strstr As String, i As Short
					frm.FabricOrder(strCond, chkPending.Checked, "A")
				Case LCase("BOR")
					frm.Tag = "BOR"
					Dim strfabcolumn As String = "", strstr As String, i As Short
					' Adds each checked column whose name is not found, case-sensitively, in
					' StrCaption, so filtered columns are dropped. Dates are converted with style
					' 103, BalQty is never added, and each entry ends with a comma.
					For i = 0 To ChkLstCol.Items.Count - 1
						If ChkLstCol.GetItemChecked(i) Then
							If InStr(StrCaption, ChkLstCol.Items(i).ToString, CompareMethod.Binary) = 0 Then
								If LCase(ChkLstCol.Items(i).ToString) = "shipdt" Then
									strfabcolumn = strfabcolumn & " Convert(varchar(30),ShipDt,103) as ShipDt,"
								ElseIf LCase(ChkLstCol.Items(i).ToString) = "facdeldt" Then
									strfabcolumn = strfabcolumn & " Convert(varchar(30),FacDelDt,103) as FacDelDt,"
								Else
									If LCase(Trim(ChkLstCol.Items(i).ToString)) <> "balqty" Then
										strfabcolumn = strfabcolumn & Trim(ChkLstCol.Items(i).ToString) & ","
									End If
								End If
							End If
						End If
					Next
					' Only names that follow a comma are removed, so a column listed first
					' survives. For example, "Buyer,Style,Fabric,Rate," becomes
					' "Buyer,Style,Convert(Numeric(18,4),Rate) as Rate,".
					strfabcolumn = strfabcolumn.Replace(",Fabric", "")
					strfabcolumn = strfabcolumn.Replace(",Counts", "")
					strfabcolumn = strfabcolumn.Replace(",WoNo", "")
					strfabcolumn = strfabcolumn.Replace(",Factory", "")
					strfabcolumn = strfabcolumn.Replace("Rate", "Convert(Numeric(18,4),Rate) as Rate")
					frm.ButtonPrint.Visible = False
					frm.BookedOrder(strCond, strfabcolumn)
				Case LCase("POR")
					frm.Tag = "POR"
					Dim strfabcolumn, strstr As String, i As Short
					For i = 0 To ChkLstCol.Items.Count - 1
						If ChkLstCol.GetItemChecked(i) Then
							If InStr(StrCaption, ChkLstCol.Items(i).ToString, CompareMethod.Binary) = 0 Then
								If LCase(ChkLstCol.Items(i).ToString) = "shipdt" Then
									' POR renames the two date columns to Ship_Date and
									' Factory_Date, and its list gets no removals. strfabcolumn
									' starts as Nothing, which & treats as an empty string.
									strfabcolumn = strfabcolumn & " Convert(varchar(30),ShipDt,103) as Ship_Date,"
								ElseIf LCase(ChkLstCol.Items(i).ToString) = "delvdt" Then
									strfabcolumn = strfabcolumn & " Convert(varchar(30),delvdt,103) as Factory_Date,"
								Else
									If LCase(Trim(ChkLstCol.Items(i).ToString)) <> "balqty" Then
										strfabcolumn = strfabcolumn & Trim(ChkLstCol.Items(i).ToString) & ","
									End If
								End If
							End If
						End If
					Next
					frm.ButtonPrint.Visible = False
					frm.PendingOrder(strCond, strfabcolumn)
			End Select

			' frm.Ret is read only after the Select Case has run one of the loaders.
			frm.Text = Me.Text
			If frm.Ret Then
				frm.Show()
			Else
				MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
			End If
		End If

	End Function

    ''' <summary>
    ''' Returns a column list built from the checked items, skipping names found in StrCaption and
    ''' prefixing O. for ASOR. With nothing checked it returns a fixed default list. A TotalValue
    ''' expression is appended only when the list mentions Rate.
    ''' </summary>
    Private Function GetSelect() As String
        Dim sOrder As String
        If UCase(Me.Tag) = "ASOR" Then
            If ChkLstCol.CheckedIndices.Count > 0 Then
                Dim i As Short

                ' Each kept column is followed by a comma. The TotalValue text or the final trim
                ' below removes the need for that comma.
                For i = 0 To ChkLstCol.Items.Count - 1
                    If ChkLstCol.GetItemChecked(i) Then
                        If InStr(StrCaption, ChkLstCol.Items(i).ToString, CompareMethod.Binary) = 0 Then
                            sOrder = sOrder & "O." & Trim(ChkLstCol.Items(i).ToString) & ","
                        End If
                    End If
                Next


                GetSelect = sOrder
            Else
                GetSelect = "Ipono,Style,ArtNo,Garment,Qty,ShipDt"
            End If
        Else
            If ChkLstCol.CheckedIndices.Count > 0 Then
                Dim i As Short

                For i = 0 To ChkLstCol.Items.Count - 1
                    If ChkLstCol.GetItemChecked(i) Then
                        If InStr(StrCaption, ChkLstCol.Items(i).ToString, CompareMethod.Binary) = 0 Then
                            sOrder = sOrder & Trim(ChkLstCol.Items(i).ToString) & ","
                        End If
                    End If
                Next


                GetSelect = sOrder
            Else
                GetSelect = "Ipono,Style,ArtNo,Garment,Qty,ShipDt"
            End If
        End If
        ' The test is on upper-cased text, so any name containing RATE counts. For example,
        ' "Style,Rate," with tag SOR gives "Style,Rate,ShipQty * Rate AS TotalValue". For BOR with
        ' style index 0 nothing is appended.
        If InStr(UCase(GetSelect), "RATE") > 0 Then
            If UCase(Me.Tag) = "SOR" Then
                GetSelect += "ShipQty * Rate AS TotalValue"
            ElseIf UCase(Me.Tag) = "ASOR" Then
                GetSelect += "O.ShipQty * O.Rate AS TotalValue"
            ElseIf UCase(Me.Tag) = "POR" Then
                GetSelect += " Convert(Numeric(18,2),(O.Qty-(O.ShipQty+O.CancelQty)) * O.Rate) AS TotalValue"
            ElseIf UCase(Me.Tag) = "POR" Then
                GetSelect += "(Qty-(ShipQty+CancelQty)) * Rate AS TotalValue"
            ElseIf UCase(Me.Tag) = "BOR" Then
                If cmbStyle.SelectedIndex <> 0 Then
                    GetSelect &= "((A.OrderQty-CancelQty)*O.Rate) as TotalValue"
                End If
            ElseIf UCase(Me.Tag) = "BORC" Then
                If cmbStyle.SelectedIndex <> 0 Then
                    GetSelect &= "((A.OrderQty-CancelQty)*O.Rate) as TotalValue"
                End If
            Else
                GetSelect &= "Qty * Rate AS TotalValue"
            End If
            ' The trailing comma remains only when nothing was appended, as in the BOR or BORC
            ' case with style index 0, and it is cut here.
            If Microsoft.VisualBasic.Right(GetSelect, 1) = "," Then GetSelect = Microsoft.VisualBasic.Left(GetSelect, Len(GetSelect) - 1)
        Else
            If Microsoft.VisualBasic.Right(GetSelect, 1) = "," Then GetSelect = Microsoft.VisualBasic.Left(GetSelect, Len(GetSelect) - 1)
        End If

    End Function

End Class
