' Loads a saved trim purchase order into the form and manages its terms templates: looking one up,
' loading its rows, and saving the template grid as a new template. Each stored procedure is
' called through WovenServ.WovenService.FillDatasetFromProcedure, and its XML result is converted
' by cnvtToDs into the form-level DS dataset, whose tables are then read by position.
' Retrieve_Edit and LoadTemplate each replace DS with their own result. Saving a template runs
' Valid_Template_ToSave, then SaveAs_Template, which stores the new id in
' TextBoxSaveAsTemplate.Tag; the button handler then copies the name and id into TextBoxTemplate.
Option Strict Off
Option Explicit On

Imports System.Xml

Partial Public Class FormTrimPurchase
	Inherits System.Windows.Forms.Form

#Region "Variables and Constants"

#End Region

#Region "Constants For Grid"


#End Region

#Region "Controls"
#End Region

#Region "Edit"
	''' <summary>
	''' Expects result tables in this order: 0 header, 1 items, 2 addresses, 3 template name, 4
	''' template rows, and optionally 5 and 6. It returns quietly when there are no tables or no
	''' header row. The service call and XML load come before the Try, so their exceptions reach the
	''' caller.
	''' </summary>
	Private Sub Retrieve_Edit(ByVal lngPoNo As Long)
		Dim objService As New WovenServ.WovenService
		Dim Str_Xml As String
		Dim xmlDocument As New XmlDocument
		Dim param As WovenServ.SqlParameter()
		Dim para_PoNO As New WovenServ.SqlParameter
		Dim para_Return As New WovenServ.SqlParameter


		para_PoNO.DbType = WovenServ.DbType.Int64
		para_PoNO.ParameterName = "@Trim_Po_ID"
		para_PoNO.Value = lngPoNo
		param = New WovenServ.SqlParameter() {para_PoNO}
		' The returned XML node is serialized to text and reloaded into a fresh XmlDocument so
		' that cnvtToDs can build DS from it.
		Str_Xml = objService.FillDatasetFromProcedure("USP_TrimPurchaseHeaderAndDetailRet", param).OuterXml()
		xmlDocument.LoadXml(Str_Xml)
		DS = cnvtToDs(xmlDocument)
		If DS.Tables.Count = 0 Then
			Exit Sub
		End If
		If DS.Tables(0).Rows.Count = 0 Then Exit Sub
		Dim iCtr As Int32
		'FIRST TABLE CONTAINS PO INFORMATION
		Try

			With DS.Tables(0).Rows(0)
				TextBoxLCTerms.Text = Trim(.Item("LCTerms"))
				TextBoxPaymentTerms.Text = Trim(.Item("PaymentTerms"))
				ComboBoxPayMode.Text = Trim(.Item("PaymentMode"))
				TextBoxBank.Tag = Val(.Item("Bank_Id"))
				TextBoxTotalAmount.Text = Format(Val(.Item("TotalAmount")), "#0.000")
				' A numeric template id set here is replaced below by the trimmed string from
				' table 3 when that table has a row.
				TextBoxTemplate.Tag = Val(.Item("Terms_Template_Id"))
				TextBoxBank.Text = Trim(.Item("BankName"))

			End With


			'SECOND TABLE CONTAINS THE ITEM INFORMATION OF PO
			GridTrimDetails.Sheet = 1
			GridTrimDetails.ActiveSheet = 1
			' Grid rows 1..n match DataTable rows 0..n-1, so MaxRows is set to the item count
			' before filling.
			GridTrimDetails.MaxRows = DS.Tables(1).Rows.Count


			With GridTrimDetails
				For iCtr = 0 To DS.Tables(1).Rows.Count - 1
					.Sheet = 1
					.ActiveSheet = 1
					.Row = iCtr + 1
					' Each loaded row gets 1 in column 1. CellTag keeps the hidden ids: Spno in
					' column 1 and TrimId in column 2.
					.Col = 1 : .Text = 1
					.CellTag = Val(DS.Tables(1).Rows(iCtr)("Spno"))
					.Col = 2 : .Text = Trim(DS.Tables(1).Rows(iCtr)("Style"))
					.CellTag = Val(DS.Tables(1).Rows(iCtr)("TrimId"))
					.Col = 3 : .Text = Trim(DS.Tables(1).Rows(iCtr)("ItemDesc"))
					.Col = 4 : .Text = Trim(DS.Tables(1).Rows(iCtr)("Sizes"))
					.Col = 5 : .Text = Trim(DS.Tables(1).Rows(iCtr)("Color"))
					.Col = 6 : .Text = Trim(DS.Tables(1).Rows(iCtr)("ItStyle"))
					.Col = 7 : .Text = Format(Val(DS.Tables(1).Rows(iCtr)("StockQty")), "#0")
					.Col = 8 : .TypeNumberDecPlaces = 3 : .Text = Format(Val(DS.Tables(1).Rows(iCtr)("Estimate")), "#0.000")
					.Col = 9
					' When editing, this PO's own quantity is left out of the ordered figure; for
					' example, Ordered 100 and PoQty 40 show as 60.000. A new PO shows the full
					' Ordered value.
					If OpType <> "New" Then
						.Text = Format(Val(DS.Tables(1).Rows(iCtr)("Ordered")) - Val(DS.Tables(1).Rows(iCtr)("PoQty")), "#0.000")
					Else
						.Text = Format(Val(DS.Tables(1).Rows(iCtr)("Ordered")), "#0.000")
					End If
					.Col = COLPOQTY : .TypeNumberDecPlaces = 3
					' A new PO starts its quantity at the remaining balance. An edited PO shows
					' its saved PoQty through Val, with no "#0.000" formatting.
					If OpType = "New" Then
						.Text = Format(Val(DS.Tables(1).Rows(iCtr)("BalQty")), "#0.000")
					Else
						.Text = Val(DS.Tables(1).Rows(iCtr)("PoQty"))
					End If
					.BackColor = Color.White
					.Col = COLUOM : .Text = Trim(DS.Tables(1).Rows(iCtr)("QtyUOMCode"))
					.CellTag = Val(DS.Tables(1).Rows(iCtr)("Qty_Uom_Id"))
					.Col = COLBALQTY
					' The balance column shows 0.000 for a new PO and the stored BalQty otherwise.
					If OpType = "New" Then
						.Text = Format(0, "#0.000")
					Else
						.Text = Format(Val(DS.Tables(1).Rows(iCtr)("BalQty")), "#0.000")
					End If
					.Col = COLRATE : .Text = Format(Val(DS.Tables(1).Rows(iCtr)("Rate")), "#0.000")
					.BackColor = Color.White
					.Col = COLRATEUOM : .Text = Trim(DS.Tables(1).Rows(iCtr)("RateUOMCode"))
					.CellTag = Val(DS.Tables(1).Rows(iCtr)("Rate_Uom_Id"))
					.Col = COLAMOUNT : .Text = Format(Val(DS.Tables(1).Rows(iCtr)("Amount")), "#0.000")
					.BackColor = Color.White
					.Col = 16 : .Text = Trim(DS.Tables(1).Rows(iCtr)("Remarks"))
					.BackColor = Color.White
				Next iCtr

			End With

			'THIRD TABLE CONTAINS BILL AND DELIVERY ADDRESS

			If DS.Tables(2).Rows.Count = 0 Then Exit Sub

			' Reached only when table 2 has a row. An empty address table returns before the
			' template name, template grid, CalculateAmount and attachments are handled.
			With DS.Tables(2).Rows(0)
				TextBoxDeliveryAddress1.Text = Trim(.Item("Delivery_Address1"))
				TextBoxDeliveryAddress2.Text = Trim(.Item("Delivery_Address2"))
				TextBoxDeliveryAddress3.Text = Trim(.Item("Delivery_Address3"))
				TextBoxDeliveryAddress4.Text = Trim(.Item("Delivery_Address4"))
				TextBoxBillAddress1.Text = Trim(.Item("Bill_Address1"))
				TextBoxBillAddress2.Text = Trim(.Item("Bill_Address2"))
				TextBoxBillAddress3.Text = Trim(.Item("Bill_Address3"))
				TextBoxBillAddress4.Text = Trim(.Item("Bill_Address4"))
			End With

			'FOURTH TABLE CONTAINS THE TEMPLATE NAME
			If DS.Tables(3).Rows.Count = 0 Then Exit Sub

			' Reached only when table 3 has a row. The template id goes into Tag as a trimmed
			' string, and the name also prefills the save-as box.
			With DS.Tables(3).Rows(0)
				TextBoxTemplate.Text = Trim(.Item("Terms_TemplateName"))
				TextBoxTemplate.Tag = Trim(.Item("Terms_Template_Id"))
				TextBoxSaveAsTemplate.Text = Trim(.Item("Terms_TemplateName"))
			End With

			'FIFTH TABLE CONTAINS TEMPLATE DETAILS
			GridTemplate.Sheet = 1
			GridTemplate.ActiveSheet = 1
			GridTemplate.MaxRows = DS.Tables(4).Rows.Count


			With GridTemplate
				For iCtr = 0 To DS.Tables(4).Rows.Count - 1
					.Sheet = 1
					.ActiveSheet = 1
					.Row = iCtr + 1
					.Col = 1 : .Text = 1
					.Col = 2 : .Text = Trim(DS.Tables(4).Rows(iCtr)("Terms_Particulars"))
					.Col = 3 : .Text = Trim(DS.Tables(4).Rows(iCtr)("Terms_Detail"))
				Next iCtr
				' Totals are recalculated only on this path, that is, when tables 2 and 3 both had
				' rows.
				CalculateAmount()
			End With

			If DS.Tables.Count > 5 Then
				' DataAttach is rebuilt only when both extra tables have rows; otherwise it keeps
				' its earlier value. Copy() makes the tables independent of DS, which later calls
				' replace.
				If DS.Tables(5).Rows.Count > 0 And DS.Tables(6).Rows.Count > 0 Then
					DataAttach = New DataSet
					DataAttach.Tables.Add(DS.Tables(5).Copy())
					DataAttach.Tables.Add(DS.Tables(6).Copy())
				End If
			End If
		Catch ex As Exception
			' An error part-way through leaves the form partly filled and is shown as an
			' information box.
			MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
		End Try

	End Sub
#End Region

#Region "Template"
	Private Sub LabelLoadFromTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelLoadFromTemplate.Click
		TemplateHelp()
	End Sub

	Private Sub TextBoxTemplate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTemplate.KeyDown
		' F2 or Enter opens the template search.
		If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
			TemplateHelp()
		End If
	End Sub

	Private Sub TextBoxTemplate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTemplate.KeyUp
		' Clearing the text resets Tag to "", so Val gives 0 and TemplateHelp allows a new lookup.
		' The template grid is emptied and then resized to COLPOQTY blank rows.
		If Len(TextBoxTemplate.Text) = 0 Then
			TextBoxTemplate.Tag = ""
			GridTemplate.MaxRows = 0
			GridTemplate.MaxRows = COLPOQTY
		End If
	End Sub

	Private Sub TemplateHelp()
		' A nonzero Tag means a template is already chosen, so no search runs. Filter starts as
		' Nothing, and concatenation treats that as "", which gives " and TemplateType='T'".
		If Val(TextBoxTemplate.Tag) <> 0 Then Exit Sub
		Dim objGblSearch As New clsGblSearch
		Dim RetDoc As New clsGblSearch.TemplateType
		Dim Filter As String
		Filter = Filter & " and TemplateType='T'"
		Try
			RetDoc = objGblSearch.TemplateHelp(Trim(TextBoxTemplate.Text), Filter)

			If RetDoc.Ret = True Then
				TextBoxTemplate.Text = Trim(RetDoc.TemplateName)
				TextBoxTemplate.Tag = Val(RetDoc.TemplateId)
			End If
			' This runs even when the search returns no choice; Tag is then still 0 and
			' LoadTemplate is called with 0.
			LoadTemplate(CLng(Val(TextBoxTemplate.Tag)))
		Catch exShort As System.Exception
			MsgBox(exShort.Message, MsgBoxStyle.Information, Me.Text)
		End Try
	End Sub

	''' <summary>
	''' Fills GridTemplate from USP_TemplateRet table 0 and marks each row with 1 in column 1. An
	''' empty result leaves the grid as it was, although DS has already been replaced.
	''' </summary>
	Private Sub LoadTemplate(ByVal lngTemplateId As Long)
		Dim objService As New WovenServ.WovenService
		Dim Str_Xml As String
		Dim xmlDocument As New XmlDocument
		Dim param As WovenServ.SqlParameter()
		Dim para_TemplateId As New WovenServ.SqlParameter
		Dim para_Return As New WovenServ.SqlParameter
		para_TemplateId.DbType = WovenServ.DbType.Int64
		para_TemplateId.ParameterName = "@Terms_Template_Id"
		para_TemplateId.Value = lngTemplateId
		param = New WovenServ.SqlParameter() {para_TemplateId}
		Str_Xml = objService.FillDatasetFromProcedure("USP_TemplateRet", param).OuterXml()
		xmlDocument.LoadXml(Str_Xml)
		DS = cnvtToDs(xmlDocument)
		If DS.Tables.Count = 0 Then
			Exit Sub
		End If
		If DS.Tables(0).Rows.Count = 0 Then Exit Sub

		Dim iCtr As Int32

		Try
			GridTemplate.Sheet = 1
			GridTemplate.ActiveSheet = 1
			GridTemplate.MaxRows = DS.Tables(0).Rows.Count


			With GridTemplate
				For iCtr = 0 To DS.Tables(0).Rows.Count - 1
					.Sheet = 1
					.ActiveSheet = 1
					.Row = iCtr + 1
					.Col = 1 : .Text = 1
					.Col = 2 : .Text = Trim(DS.Tables(0).Rows(iCtr)("Terms_Particulars"))
					.Col = 3 : .Text = Trim(DS.Tables(0).Rows(iCtr)("Terms_Detail"))
				Next iCtr
			End With
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
		End Try
	End Sub

	Private Function Valid_Address_ToSave() As Boolean
		Dim iCtr As Int32
		Dim blnReturn As Boolean = False

		' Returns True in every case without checking any address field.
		Valid_Address_ToSave = True
	End Function

	''' <summary>
	''' Each Exit Function returns the default False after switching to tab 2 and focusing the
	''' offending control. Rules checked: a name is given; every row with 1 in column 1 has
	''' Particulars and Details; at least one row is marked; and no type 'T' template already has
	''' this name.
	''' </summary>
	Private Function Valid_Template_ToSave() As Boolean
		Dim iCtr As Int32
		Dim blnReturn As Boolean = False

		If Trim(TextBoxSaveAsTemplate.Text) = "" Then
			MessageBox.Show("Enter The Template Name", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
			TabControl1.SelectedIndex = 2
			TextBoxSaveAsTemplate.Focus()
			Exit Function
		End If

		With GridTemplate
			' An empty grid skips the loop, so blnReturn stays False and the "select an item"
			' message follows.
			For iCtr = 1 To .MaxRows
				.Row = iCtr : .Col = 1
				If Val(.Text) = 1 Then
					.Col = 2
					If Trim(.Text) = "" Then
						MessageBox.Show("Enter The Particulars.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
						TabControl1.SelectedIndex = 2
						.SetActiveCell(2, iCtr)
						.Focus()
						Exit Function
					End If
					.Col = 3
					If Trim(.Text) = "" Then
						MessageBox.Show("Enter The Details.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
						TabControl1.SelectedIndex = 2
						.SetActiveCell(3, iCtr)
						.Focus()
						Exit Function
					End If
					blnReturn = True
				End If
			Next iCtr
		End With

		If blnReturn = False Then
			MessageBox.Show(CommonMessages.MsgSelectItemToSave, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
			TabControl1.SelectedIndex = 2
			GridTemplate.SetActiveCell(1, 1)
			GridTemplate.Focus()
			Exit Function
		End If

		' Single quotes are doubled for the SQL literal; for example, Net 30's becomes Net 30''s.
		If (IsExists_Query(" SELECT * FROM TBLTERMSTEMPLATE WHERE TEMPLATETYPE='T' AND TERMS_TEMPLATENAME='" & Replace(Trim(TextBoxSaveAsTemplate.Text), "'", "''") & "'")) Then
			MessageBox.Show(" Template Name Already Exists ", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
			TabControl1.SelectedIndex = 2
			TextBoxSaveAsTemplate.Focus()
			Exit Function
		End If

		Valid_Template_ToSave = True
	End Function

	Private Sub ButtonSaveAsTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSaveAsTemplate.Click
		SaveAs_Template()

		' A nonzero Tag means the save returned an id. The template box then takes the new name
		' and id, which also stops TemplateHelp from searching again.
		If Val(TextBoxSaveAsTemplate.Tag) = 0 Then
			Exit Sub
		Else
			TextBoxTemplate.Text = Trim(TextBoxSaveAsTemplate.Text)
			TextBoxTemplate.Tag = Trim(TextBoxSaveAsTemplate.Tag)
		End If

	End Sub

	''' <summary>
	''' Builds a DataSet named Root with a header row (id 0, type 'T') and one detail row for each
	''' marked grid row, then sends it to HeaderAndDetail_Save with the key column name and "New".
	''' </summary>
	Private Sub SaveAs_Template()
		If Valid_Template_ToSave() = False Then Exit Sub

		Dim xmlDocument As New XmlDocument
		Dim objService As New WovenServ.WovenService
		Dim Str_Id, Str_Msg As String
		Dim rowHead, rowDetail As DataRow
		Dim dsTerms As New DataSet("Root")
		Dim tblHead As New DataTable("tblTermsTemplate")
		Cursor = Cursors.WaitCursor

		Try
			With tblHead
				.Columns.Add("Terms_Template_Id", System.Type.GetType("System.Int64"))
				.Columns.Add("Terms_TemplateName", System.Type.GetType("System.String"))
				.Columns.Add("TemplateType", System.Type.GetType("System.String"))
			End With
			rowHead = tblHead.NewRow()
			rowHead("Terms_Template_Id") = 0
			rowHead("Terms_TemplateName") = Trim(TextBoxSaveAsTemplate.Text)
			rowHead("TemplateType") = "T"
			tblHead.Rows.Add(rowHead)
			dsTerms.Tables.Add(tblHead)
			' The tblHead variable is reused for the detail table once the header table belongs to
			' dsTerms.
			tblHead = New DataTable("tblTermsTemplateDtl")
			With tblHead
				.Columns.Add("Terms_Template_Id", System.Type.GetType("System.Int64"))
				.Columns.Add("Terms_Template_Detail_Id", System.Type.GetType("System.Int64"))
				.Columns.Add("Terms_Particulars", System.Type.GetType("System.String"))
				.Columns.Add("Terms_Detail", System.Type.GetType("System.String"))
			End With

			Dim iCtr As Int32
			For iCtr = 1 To GridTemplate.MaxRows
				GridTemplate.Row = iCtr
				GridTemplate.Col = 1
				If Val(GridTemplate.Text) = 1 Then
					rowDetail = tblHead.NewRow()
					With GridTemplate
						' Detail rows take their template id from TextBoxTemplate.Tag, the
						' currently selected template, not from the save-as box.
						rowDetail("Terms_Template_Id") = Val(TextBoxTemplate.Tag)
						rowDetail("Terms_Template_Detail_Id") = 0
						.Col = 2
						rowDetail("Terms_Particulars") = Trim(.Text)
						.Col = 3
						rowDetail("Terms_Detail") = Trim(.Text)
						tblHead.Rows.Add(rowDetail)
					End With
				End If
			Next iCtr

			dsTerms.Tables.Add(tblHead)

			objService = New WovenServ.WovenService

			' If the save throws, Str_Id stays Nothing; Trim(Nothing) returns "", so the failure
			' branch shows the exception text.
			Str_Msg = "Template Not Saved"
			Try
				Str_Id = objService.HeaderAndDetail_Save(dsTerms, "Terms_Template_Id", "New")
			Catch ex As Exception
				Str_Msg = ex.Message
			End Try
			Cursor = Cursors.Default

			If Trim(Str_Id) <> "" Then
				' The returned id is kept in Tag for ButtonSaveAsTemplate_Click to read.
				TextBoxSaveAsTemplate.Tag = Val(Str_Id)
				MsgBox("Template Saved", MsgBoxStyle.Information, Me.Text)
			Else
				MsgBox(Str_Msg, MsgBoxStyle.Critical, Me.Text)
				Exit Sub
			End If

			objService.Dispose()
		Catch exp As Exception
			System.Windows.Forms.MessageBox.Show(exp.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
		End Try
	End Sub

	Private Sub btnAdd_Fab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd_Fab.Click
		Add_Delete_Row(True)
	End Sub
	''' <summary>
	''' Adding increases MaxRows and inserts one row below the active row, then selects column 1 of
	''' it. Deleting removes the active row, reduces MaxRows, and reselects column 1 at the active
	''' row.
	''' </summary>
	Private Sub Add_Delete_Row(ByVal AddRow As Boolean)
		With GridTemplate
			If AddRow = True Then
				.MaxRows = .MaxRows + 1
				.InsertRows(.ActiveRow + 1, 1)
				.SetActiveCell(1, .ActiveRow + 1)
				.Focus()
			Else   'Delete
				.DeleteRows(.ActiveRow, 1)
				.MaxRows = .MaxRows - 1
				.SetActiveCell(1, .ActiveRow)
				.Focus()
			End If
		End With
	End Sub


	Private Sub btnSub_Fab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSub_Fab.Click
		Add_Delete_Row(False)
	End Sub
#End Region

End Class
