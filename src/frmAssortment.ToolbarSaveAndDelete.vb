' Lays out the colour-by-size assortment grid, answers toolbar and function-key commands, and
' saves or deletes an order's assortment through the WovenService web service. Row 0 of grdAssort
' holds the headers: column 1 is the colour, column 2 a hidden type code, columns 3 to 5 are
' allowance, rate and total, and each column from 6 on is one size whose id sits in the header
' CellTag. Save walks the grid rows into a header table and a detail table, sends them as one XML
' document, and on an empty reply records history, calls Init and reloads the order. Delete asks
' for a reason before it calls the service. BlnSpec and BlnWO, which LockStatus sets, block size
' lookups and deletion.
Imports System.Data.SqlClient
Imports System.Web.Mail
Imports System.Web
Imports System.Web.Services.Protocols
Imports System.Windows.Forms.Application
Imports System.Math
Imports System.text
Imports AxFPSpread
Imports [Interface] = Target.Interfaces
Partial Public Class frmAssortment
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Marks a row as a single-row colour: it puts "Solid" in column 0 and the code "S" in the
	''' hidden type column. Save treats any code other than "R" as one grid row.
	''' </summary>
	Private Sub SolidFixedChanges(ByVal lngCurRow As Long)
		With grdAssort
			.Row = lngCurRow
			.Col = 0
			.Text = "Solid"
			.FontBold = True
			.Row = lngCurRow
			.Col = 2
			.Text = "S"
		End With
	End Sub
	''' <summary>
	''' Rebuilds the header for an existing assortment. The size captions and ids in StrSizeCap and
	''' StrSizeId are read from index 1, so size n goes to column n + 5; for example, three sizes
	''' give MaxCols = 8.
	''' </summary>
	Private Function AlignGrid_Edit() As Long
		With grdAssort
			.MaxRows = 1
			.MaxCols = 5 + UBound(StrSizeCap)
			.Row = 0
			.Col = 1
			.Text = "Color"
			.FontBold = True

			.Col = 3
			.Text = "Allow"
			.FontBold = True

			.Col = 4
			.Text = "Rate"
			.FontBold = True

			.Col = 5
			.Text = "Total"
			.FontBold = True

			.Col = 2
			.Text = "Type"
			.FontBold = True

			' A width of 0 hides the type column, but Save still reads its text.
			.ColWidth(2) = 0
			.Row = 0
			For int = 1 To UBound(StrSizeCap)
				.Col = int + 5
				.Text = StrSizeCap(int)
				.CellTag = StrSizeId(int)
				.FontBold = True
				.TypeMaxEditLen = 8
				' Once a spec or work order exists, the size headers become cell type 5, and the
				' key handler skips the size lookup.
				If BlnSpec Or BlnWO Then
					.CellType = 5
				End If
			Next
			' Shows the number of size columns.
			txtSizes.Text = CStr(UBound(StrSizeCap))
		End With
	End Function

	''' <summary>
	''' Sets up the grid for a new assortment.
	''' </summary>
	Private Sub AlignGrid_New()

		Dim lngCurRow As Long
		Dim lngCurCol As Long
		Dim lngLastCol As Long
		'Size Col Added by the User
		With grdAssort
			.MaxRows = 0
			.Row = 0
			.Col = 6
			' The first size header has a zero tag when no size has been chosen yet, so the column
			' count is reset to SIZEMAXLENGTH.
			If Val(.CellTag) = 0 Then .MaxCols = SIZEMAXLENGTH
			.Col = 1
			.Text = "Color"
			.FontBold = True

			.Col = 3
			.Text = "Allow"
			.FontBold = True

			.Col = 4
			.Text = "Rate"
			.FontBold = True

			.Col = 5
			.Text = "Total"
			.FontBold = True

			.Col = 2
			.Text = "Type"
			.FontBold = True

			.Row = 0
			.ColWidth(2) = 0

			' Any size header without a size id gets the placeholder caption "Select" and tag 0.
			' Save sends that tag as SizeId, so a size left unchosen saves with id 0.
			For lngCurCol = 1 To Val(.MaxCols) - 5
				.Col = lngCurCol + 5
				If Val(.CellTag) = 0 Then

					.Text = "Select"
					.CellTag = CStr(0)
				End If
				.FontBold = True
				.CellType = 1
				.TypeMaxEditLen = CStr(SIZEMAXLENGTH)
				.TypeHAlign = 2
			Next
			AddRows()
			Call Calc_TotColors()
			' The size count is every column after the five fixed columns.
			txtSizes.Text = CStr(grdAssort.MaxCols - 5)

		End With
	End Sub
	''' <summary>
	''' Makes every size header from column 6 to the last column an editable cell (type 1) with the
	''' alignment that AlignGrid_New uses. This replaces the type 5 that AlignGrid_Edit sets when a
	''' spec or work order exists.
	''' </summary>
	Private Sub AlignGridHdr_Edit()

		Dim lngCurCol As Integer
		Dim lngLastCol As Integer

		With grdAssort
			lngLastCol = .MaxCols
			For lngCurCol = 6 To lngLastCol
				.Row = 0
				.Col = lngCurCol
				.CellType = 1
				.TypeHAlign = 2
			Next
		End With
	End Sub

	Private Sub txtBuyer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuyer.TextChanged
	End Sub

	Private Sub txtIpoNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyUp
		' The order id is kept in Tag. Clearing it once the text is no longer a number stops Save
		' and Delete from using an id that no longer matches the text.
		If Val(txtIpoNo.Text) = 0 Then txtIpoNo.Tag = ""
	End Sub


	Private Sub txtColors_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtColors.TextChanged
	End Sub

	Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
		' Acts on the button Tag, not its position, so the function-key mapping below only has to
		' pick the right button index.
		Select Case e.Button.Tag
			Case "Add"
				OpType = "New"
				Call ToolbarWhenAdd(tbrGeneral)
				Clear()
				' In Add mode the header fields are open and the grid is locked. Edit does the
				' opposite and also enables the amendment reason box.
				Ena_DisHdr(True)
				Ena_DisDtl(False)
			Case "Edit"
				OpType = "Edit"
				Call GenrForTblr(e, tbrGeneral, Me)
				TextBoxAmmendReason.Enabled = True
				Ena_DisHdr(False)
				Ena_DisDtl(True)
			Case "Delete"
				' Deletion is refused in this order: a raised spec, a raised work order, then any
				' cancel, hold or ship quantity. The first condition that holds decides the
				' message.
				If BlnSpec Then
					MsgBox("Spec has been raised,Cannot be Delete", MsgBoxStyle.Information, Text)
					Exit Sub
				ElseIf BlnWO Then
					MsgBox("Work Order has been raised,Cannot be Delete", MsgBoxStyle.Information, Text)
					Exit Sub
				ElseIf blnTranQty = True Then
					MsgBox("CancelQty or HoldQty or ShipQty has been raised,Cannot be Delete", MsgBoxStyle.Information, Text)
					Exit Sub
				Else
					OpType = "Delete"
					' The order id comes from the Tag of the order number box, not from its text.
					Delete(Val(txtIpoNo.Tag))
				End If
			Case "Exit"
				Me.Close()
			Case "Mode"
				Call GenrForTblr(e, tbrGeneral, Me)
				Init()
			Case "Save"
				Save()
		End Select
	End Sub
	''' <summary>
	''' Builds the DataSet "AssortMaster" from the grid and sends it to the service. ValidToSave
	''' must pass first. OpType is copied at the start so that every row carries the mode in effect
	''' when saving began.
	''' </summary>
	Sub Save()


		If ValidToSave() = False Then Exit Sub
		Dim StrSaveType As String
		StrSaveType = OpType

		With grdAssort

			Dim llngColor As Long
			Dim llngColumn As Integer
			Dim lintColorDtlSerial As Integer
			Dim llngExtCol As Long
			Dim lintQtyTotal As Integer
			Dim lintSlno As Long
			Dim dblRowAllowPercent As Double
			Dim dblColAllowPercent As Double
			Dim dblRowRate As Double
			Dim lstrColorDesc As String
			Dim lstrSizeDesc As String
			Dim lintRowAssortType As Long
			Dim lblnOk As Boolean
			Dim dblColTotal As Double
			Dim dblAllowQty As Double
			Dim lintColAllowQty As Integer
			Dim lintColAssortRatio As Integer
			Dim dblColAllow As Double
			Dim dblColRate As Double
			Dim dblColOrderQty As Double
			Dim llngColorId As Long
			Dim llngAssortId As Long
			Dim tempcolr As String
			Dim strerr As String
			Dim WeavedServ As WovenServ.WovenService
			Dim llngRowStep As Long
			Dim llngStepToAdd As Long
			Dim varColorId As Object
			Dim varSizeId As Object
			Dim varColorSlNo As Object
			Dim varSizeSlNo As Object
			Dim varRatio As Object
			Dim varOptype As Object

			Dim ds As DataSet
			Dim tblhdr As DataTable
			Dim dr As DataRow
			Dim tblDtl As DataTable
			Dim drDtl As DataRow
			ds = New DataSet("AssortMaster")
			'------Table
			tblhdr = New DataTable("tblAssortHdr")
			With tblhdr
				.Columns.Add("Orderid", Type.GetType("System.Int32"))
				.Columns.Add("Color", Type.GetType("System.String"))
				.Columns.Add("ColorSlNo", Type.GetType("System.Int32"))
				.Columns.Add("Qty", Type.GetType("System.Int32"))
				.Columns.Add("OrderQty", Type.GetType("System.Int32"))
				.Columns.Add("Allow", Type.GetType("System.Int32"))
				.Columns.Add("AssortType", Type.GetType("System.String"))
				.Columns.Add("Rate", Type.GetType("System.Double"))
				.Columns.Add("Optype", Type.GetType("System.String"))
				.Columns.Add("ColorId", Type.GetType("System.Int64"))
				.Columns.Add("AssortId", Type.GetType("System.Int64"))
			End With
			tblDtl = New DataTable("tblAssortDtl")
			With tblDtl
				.Columns.Add("Orderid", Type.GetType("System.Int32"))
				.Columns.Add("Color", Type.GetType("System.String"))
				.Columns.Add("ColorSlNo", Type.GetType("System.Int32"))
				.Columns.Add("Qty", Type.GetType("System.Int32"))
				.Columns.Add("OrderQty", Type.GetType("System.Int32"))
				.Columns.Add("ASize", Type.GetType("System.String"))
				.Columns.Add("SizeSlNo", Type.GetType("System.Int32"))
				.Columns.Add("Ratio", Type.GetType("System.Int32"))
				.Columns.Add("Optype", Type.GetType("System.String"))
				.Columns.Add("ColorId", Type.GetType("System.Int64"))
				.Columns.Add("SizeId", Type.GetType("System.Int64"))
			End With
			lintSlno = 1
			llngRowStep = 1
			' A colour of type "R" takes two grid rows, ratios above and quantities below, so
			' llngStepToAdd is 1 and the loop jumps two rows. Any other type takes one row. An
			' empty grid (MaxRows 0) adds no rows.
			Do While Not .MaxRows < llngRowStep
				.Col = 2 : .Row = llngRowStep : StrAssType = UCase(Trim(.Text))
				lblnOk = (StrAssType = "R") : If lblnOk = True Then llngStepToAdd = 1 Else llngStepToAdd = 0

				.Row = llngRowStep : .Col = 1 : lstrColorDesc = Trim(.Text)

				llngColorId = Val(.CellTag)
				.Row = llngRowStep + llngStepToAdd
				''''''''''''''''''''''''''''''''''
				dblColTotal = 0
				' The total is summed from the quantity row. For an "R" colour that is the second
				' row, so the ratio row is left out of the total.
				For llngColumn = 6 To .MaxCols
					.Col = llngColumn
					dblColTotal = dblColTotal + Val(.Text)
				Next
				''''''''''''''''''''''''''''''''''
				.Row = llngRowStep + llngStepToAdd : .Col = 5 : .Text = Val(dblColTotal)

				.Row = llngRowStep : .Col = 3 : dblRowAllowPercent = Val(.Text)
				' The allowance cell's tag holds the assortment id. The colour id comes from the
				' colour cell's tag, which ColorMasterhelp sets.
				llngAssortId = Val(.CellTag)
				.Row = llngRowStep : .Col = 4 : dblRowRate = Val(.Text)
				''''''''''''''''''''''''''''''''''''''''''''''''''''
				If Val(dblRowAllowPercent) > 0 Then
					dblAllowQty = dblColTotal + dblColTotal * (dblRowAllowPercent / 100)
					lintQtyTotal = dblAllowQty
					If dblAllowQty > lintQtyTotal Then
						lintQtyTotal = lintQtyTotal + 1
					End If
				Else
					lintQtyTotal = Val(dblColTotal)
				End If
				''''''''''''''''''''''''''''''''''''''''''''''''''''
				dr = tblhdr.NewRow
				dr("Orderid") = Val(txtIpoNo.Tag)
				dr("Color") = lstrColorDesc
				' ColorSlno counts colours, not grid rows, so an "R" colour still uses only one
				' serial number.
				dr("ColorSlno") = lintSlno
				' Qty includes the allowance and OrderQty is the raw total. The same pairing is
				' used for each detail row.
				dr("Qty") = Val(lintQtyTotal)
				dr("OrderQty") = Val(dblColTotal)
				dr("Allow") = Val(dblRowAllowPercent)
				dr("AssortType") = Trim(StrAssType)
				dr("Rate") = Val(dblRowRate)
				dr("ColorId") = Val(llngColorId)
				dr("Optype") = StrSaveType
				dr("AssortId") = Val(llngAssortId)
				tblhdr.Rows.Add(dr)

				' SizeSlNo numbers the size columns from 1 within each colour.
				lintColorDtlSerial = 0
				For llngColumn = 6 To .MaxCols
					lintColorDtlSerial = lintColorDtlSerial + 1

					.Row = 0 : .Col = llngColumn
					lstrSizeDesc = Trim(.Text)
					' For "R" the ratio comes from the first row and the quantity from the row
					' below. Otherwise the quantity comes from the single row and the ratio is 0.
					If StrAssType = "R" Then
						.Row = llngRowStep
						.Col = llngColumn
						lintColAssortRatio = Val(.Text)

						.Row = llngRowStep + 1
						.Col = llngColumn : dblColAllow = Val(.Text)
					Else
						.Row = llngRowStep
						.Col = llngColumn
						dblColAllow = Val(.Text)
						lintColAssortRatio = 0
					End If


					' Rounds each size up in the same way as the colour total. Because each size
					' is rounded on its own, the detail quantities can add up to more than the
					' header Qty.
					If Val(dblRowAllowPercent) > 0 Then
						dblAllowQty = dblColAllow + dblColAllow * (dblRowAllowPercent / 100)
						lintColAllowQty = dblAllowQty
						If dblAllowQty > lintColAllowQty Then
							lintColAllowQty = lintColAllowQty + 1
						End If
					Else
						lintColAllowQty = Val(dblColAllow)
					End If

					drDtl = tblDtl.NewRow
					drDtl("Orderid") = Val(txtIpoNo.Tag)
					drDtl("Color") = lstrColorDesc
					drDtl("ColorSlno") = lintSlno
					drDtl("Qty") = Val(lintColAllowQty)
					drDtl("OrderQty") = Val(dblColAllow)
					''''''''''''''
					drDtl("ASize") = Trim(lstrSizeDesc)
					''''''''''''''
					drDtl("SizeSlNo") = Val(lintColorDtlSerial)
					''''''''
					drDtl("Ratio") = Val(lintColAssortRatio)
					drDtl("Optype") = StrSaveType
					drDtl("ColorId") = Val(llngColorId)
					.Row = 0
					.Col = llngColumn
					' The size id is read from the header cell tag, which was set when the size
					' was chosen or loaded.
					drDtl("SizeId") = Val(.CellTag)
					tblDtl.Rows.Add(drDtl)
				Next
				lintSlno = lintSlno + 1
				llngRowStep = llngRowStep + 1 + llngStepToAdd
			Loop
			ds.Tables.Add(tblhdr)
			ds.Tables.Add(tblDtl)
			'-------------------------------
			WeavedServ = New WovenServ.WovenService
			Try
				' The service returns an empty string on success, or an error text. A thrown
				' exception resets the cursor and leaves the form as it was.
				strerr = WeavedServ.rAssortmentInsert(GetXMLDoc(ds))
				WeavedServ = Nothing
			Catch ex As Exception
				WeavedServ = Nothing
				Cursor = System.Windows.Forms.Cursors.Default
				MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
				Exit Sub
			End Try
			Cursor = System.Windows.Forms.Cursors.Default
			If Trim(strerr) = "" Then
				Cursor = System.Windows.Forms.Cursors.Default
				HistorySave("")
				MsgBox("Record Saved", MsgBoxStyle.Information, Text)

			Else
				' A rejected save keeps the grid as it was, without Init, so the user can correct
				' it and save again.
				MsgBox(strerr, MsgBoxStyle.Critical, Text)
				Exit Sub
			End If

			Init()
			' After a successful save the form is cleared and, when its Tag holds an order id,
			' that order is loaded again.
			If Val(Me.Tag) > 0 Then
				LoadOrders(Val(Me.Tag))
			End If
		End With
	End Sub
	''' <summary>
	''' Deletes the assortment of one order through AssortDel, which receives only the order id.
	''' </summary>
	Private Sub Delete(ByVal lngOrderid As Long)
		Dim WeavedServ As WovenServ.WovenService
		WeavedServ = New WovenServ.WovenService
		Dim strRes As String
		Dim rsnmsg As String
		' The loop ends only when a non-empty reason is entered.
		Do While True
			rsnmsg = InputBox("Enter Reason", "Reason")
			If rsnmsg = "" Then
				MsgBox("Reason Should be Enter !", MsgBoxStyle.Information, Text)
			Else : Exit Do
			End If
		Loop

		Try
			strRes = WeavedServ.AssortDel(lngOrderid)
		Catch ex As Exception
			WeavedServ = Nothing
			MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
			Exit Sub
		End Try
		' As with Save, an empty reply means success. The reason is recorded in history only after
		' the service has accepted the delete.
		If Len(Trim(strRes)) = 0 Then
			HistorySave(rsnmsg)
			MsgBox("Records Deleted", MsgBoxStyle.Information, Text)
			Init()
		Else
			MsgBox(strRes, MsgBoxStyle.Information, Text)
		End If
		WeavedServ = Nothing
	End Sub

	''' <summary>
	''' Opens the colour search with the given default text. It returns the chosen colour, or "" if
	''' the search was not confirmed.
	''' </summary>
	Function AssortColor(Optional ByVal DefText As String = "") As String
		Dim GblCp As New clsGblSearch
		Dim Colr As clsGblSearch.AColor

		Colr = GblCp.ColorHelp(DefText, 0)
		If Colr.Ret Then
			Return Colr.Color
		Else : Return ""
		End If
	End Function
	Private Sub grdAssort_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdAssort.KeyDownEvent
		' Key code 13 is Enter and 113 is F2. On a header size cell either key opens the size
		' lookup, unless a spec or work order has locked the sizes.
		If e.keyCode = 13 Or e.keyCode = 113 Then
			If grdAssort.ActiveRow = 0 And grdAssort.ActiveCol > 5 Then
				If Not (BlnSpec Or BlnWO) Then SizeMasterHelp(grdAssort.ActiveCol, 0)
			End If
		End If
		' The grid's Row and Col are pointed at the active cell so that CellType below reads that
		' cell.
		grdAssort.Row = grdAssort.ActiveRow
		grdAssort.Col = grdAssort.ActiveCol
		If (e.keyCode = 113 Or e.keyCode = 13) And grdAssort.ActiveCol = 1 Then

			' A colour cell of type 5 does not open the colour lookup.
			If grdAssort.CellType = 5 Then

			Else
				Call GetDetails(Val(grdAssort.ActiveRow), Val(grdAssort.ActiveCol))
			End If
		ElseIf e.keyCode = 37 Then

			grdAssort.SetActiveCell(grdAssort.ActiveCol - 1, grdAssort.ActiveRow)
			grdAssort.Focus()
			e.keyCode = 0
		End If
	End Sub
	''' <summary>
	''' Only column 1 has a lookup. Any other column passes through without effect, and an error is
	''' shown in a message box.
	''' </summary>
	Private Function GetDetails(ByVal Actrow As Integer, ByVal ActCol As Integer)
		Dim Colr As clsGblSearch.ColorCode
		Dim int As Integer
		Try
			Dim StrText As String = ""
			Dim ctrlno As Integer = 0
			With grdAssort
				.Row = Actrow
				.Col = ActCol
				Dim Cap() As String
				Select Case ActCol
					Case 1
						Call ColorMasterhelp("", Actrow, ActCol)
				End Select
			End With
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
		End Try

	End Function
	''' <summary>
	''' On a confirmed choice the cell shows the colour code and description joined by "-", and the
	''' colour id goes into CellTag, where Save reads it.
	''' </summary>
	Private Sub ColorMasterhelp(Optional ByVal StrDefText As String = "", Optional ByVal Actrow As Integer = 1, Optional ByVal ActCol As Integer = 1)
		Dim objGblsearch As New clsGblSearch
		Dim defcap As String = ""
		Dim Colr As New clsGblSearch.ColorCode
		Colr = objGblsearch.ColorDescHelp(Trim(StrDefText), defcap, 1)
		If Colr.Ret Then
			grdAssort.Row = Actrow
			grdAssort.Col = ActCol
			grdAssort.Text = Colr.i & "-" & Colr.ColorDesc
			grdAssort.CellTag = Colr.ColorId
		End If

	End Sub

	Private Sub grdAssort_OLESetData(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_OLESetDataEvent) Handles grdAssort.OLESetData

	End Sub

	Private Sub txtIpoNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpoNo.GotFocus
		txtIpoNo.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
	End Sub

	Private Sub txtIpoNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpoNo.LostFocus
		txtIpoNo.BackColor = Color.White
	End Sub

	Private Sub grdAssort_DblClick(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_DblClickEvent) Handles grdAssort.DblClick
		' Double-clicking a colour cell builds an F2 (113) key event, so it opens the lookup
		' through the same path as the keyboard.
		If e.col = 1 Then
			Dim k As New AxFPSpread._DSpreadEvents_KeyDownEvent(113, 1)
			Call grdAssort_KeyDownEvent(Me, k)
		End If
	End Sub

	''' <summary>
	''' Maps function keys to toolbar buttons by index: F1 to 0, F3 to 1, F5 to 5, F6 to 2, F8 to 7
	''' and F9 to 4. A key does nothing when its button is hidden. Reordering the toolbar changes
	''' which command a key runs.
	''' </summary>
	Private Sub frmAssortment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		If e.KeyCode = Keys.F1 Then
			Dim h1 As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
			If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, h1)
		End If
		If e.KeyCode = Keys.F3 Then
			Dim h2 As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
			If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, h2)
		End If
		If e.KeyCode = Keys.F5 Then
			Dim h3 As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
			If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, h3)
		End If
		If e.KeyCode = Keys.F6 Then
			Dim h4 As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
			If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, h4)
		End If
		If e.KeyCode = Keys.F8 Then
			Dim h5 As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
			If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, h5)
		End If
		If e.KeyCode = Keys.F9 Then
			Dim h6 As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
			If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, h6)
		End If
		' F1 is tested a second time here, so one F1 press can dispatch both button 0 and button 8
		' if both are visible.
		If e.KeyCode = Keys.F1 Then
			Dim h7 As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
			If tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(sender, h7)
		End If
		' Enter is turned into Tab to move to the next field.
		If e.KeyCode = Keys.Enter Then SendKeys.Send("{tab}")
	End Sub

#Region "abb"

	''' <summary>
	''' Shows bold labels for any raised work order, fabric spec or trim spec, and sets the flags
	''' that block deletion and size lookup. It only ever sets BlnWO and BlnSpec to True and never
	''' clears them. Fabric and trim specs both set BlnSpec.
	''' </summary>
	Private Sub LockStatus()
		Dim Int As Integer
		Dim BlnFoc As Boolean
		Dim bln As Boolean
		Dim GLOCOLOR As Integer = RGB(224, 224, 224)
		If dblWoQty > 0 Then
			lblWo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			bln = True
			BlnWO = True
		Else
			lblWo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		End If
		If StrFabSpec = "Y" Then
			lblFab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			bln = True
			BlnSpec = True
		Else
			lblFab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		End If
		If StrTrimSpec = "Y" Then
			bln = True
			lblTrim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			BlnSpec = True
		Else
			lblTrim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		End If

	End Sub
	Private Sub LockColorSize()

	End Sub
#End Region

	Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
		' Clicking the label clears a chosen buyer. Otherwise it passes an F2 key event to
		' txtBuyer_KeyDown.
		If Val(txtBuyer.Tag) <> 0 Then
			txtBuyer.Text = ""
			txtBuyer.Tag = ""
		Else
			Dim h As New KeyEventArgs(Keys.F2)
			txtBuyer_KeyDown(sender, h)
		End If
	End Sub

	Private Sub lblBuyer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.DoubleClick
	End Sub

	Private Sub lblIpoNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIpoNo.Click
		' Passes an F2 key event to the order number box's key handler.
		Dim h As New System.Windows.Forms.KeyEventArgs(Keys.F2)
		txtIpoNo_KeyDown(sender, h)
	End Sub

	Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
		' Like the buyer label: clears a chosen company, or opens the company search when none is
		' chosen.
		If Val(txtCompany.Tag) <> 0 Then
			txtCompany.Text = ""
			txtCompany.Tag = ""
		Else
			Call CompanyHelp()
		End If
	End Sub
	''' <summary>
	''' On a confirmed choice the company name goes into Text and its id into Tag, and focus moves
	''' to the buyer box if that box is enabled.
	''' </summary>
	Private Sub CompanyHelp()
		Dim clsSearch As New clsGblSearch
		Dim GblSearch As clsGblSearch.CompanyType
		GblSearch = clsSearch.CompanyHelp(Trim(txtCompany.Text))
		If GblSearch.Ret = True Then
			txtCompany.Text = Trim(GblSearch.Company)
			txtCompany.Tag = Val(GblSearch.CompanyId)
			If txtBuyer.Enabled Then txtBuyer.Focus()
		End If
	End Sub

	Private Sub txtCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
		If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then CompanyHelp()
	End Sub

	Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
		' Emptying the company text clears the stored id, so an old id is not kept.
		If Len(Trim(txtCompany.Text)) = 0 Then txtCompany.Tag = ""
	End Sub

    Private Sub txtCompany_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged

    End Sub

    Private Sub txtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        ' Highlights the box while it has focus, and LostFocus sets it back to white.
        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        txtCompany.BackColor = Color.White
    End Sub

    Private Sub txtStyle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStyle.TextChanged
    End Sub
End Class
