' Manages several pieces of the pre-costing form: it sets how one row of the misc grid is edited,
' writes history records, and looks up a factory. It also searches for a basic trim template and
' loads its lines into the trims grid. The template path starts when the template name box gets F2
' or Enter, or the link is clicked. BasicTemplateHelp then checks the buyer and division,
' searches, and hands the chosen id to RetrieveTemplate, which fills GrdTrims and recalculates.
' Selected ids are kept in each text box's Tag, and Me.Tag selects which mode's branches run.
Imports System.Xml
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Makes exactly one of columns 4 to 7 in row 12 an editable number with 3 decimals, chosen by
	''' whichever of RbtnG1 to RbtnG4 is checked, and makes the other three static text. If none is
	''' checked, all four become static text. For example, with RbtnG3 checked only column 6 accepts
	''' input.
	''' </summary>
	Private Sub CalculateMisc()
		Dim dblConsPcs, dblConsDzn As Double
		Dim dblAmtPcs As Double
		dblConsPcs = 0
		dblConsDzn = 0
		dblAmtPcs = 0
		' Spread cell properties apply to the cell at the current Row and Col, so each Col
		' assignment below must come before the CellType and alignment meant for that column.
		GrdMisc.Row = 12
		If RbtnG1.Checked = True Then
			GrdMisc.Col = 4
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeNumber
			GrdMisc.TypeFloatDecimalPlaces = 3
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 5
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 6
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 7
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
		ElseIf RbtnG2.Checked = True Then
			GrdMisc.Col = 4
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 5
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeNumber
			GrdMisc.TypeFloatDecimalPlaces = 3
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 6
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 7
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
		ElseIf RbtnG3.Checked = True Then
			GrdMisc.Col = 4
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 5
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 6
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeNumber
			GrdMisc.TypeFloatDecimalPlaces = 3
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 7
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
		ElseIf RbtnG4.Checked = True Then
			GrdMisc.Col = 4
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 5
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 6
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 7
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeNumber
			GrdMisc.TypeFloatDecimalPlaces = 3
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
		Else
			GrdMisc.Col = 4
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 5
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 6
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
			GrdMisc.Col = 7
			GrdMisc.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
			GrdMisc.TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight

		End If
	End Sub
	
	''' <summary>
	''' Fills the shared Common history fields and then calls Common.SaveHistory, so every field
	''' must be set before that call. The form id depends on Me.Tag: 46 for "CostingApproval", 22
	''' for "factory" and 30 otherwise. The comment text is the same in all three cases.
	''' </summary>
	Private Sub HistorySave(ByVal reason As String)

		If Me.Tag = "CostingApproval" Then
			Common.History_Form_Id = 46
			Common.History_Transaction_Comments = "Cost No : " & Trim(txtCostNo.Text) & " Style : " & Trim(txtStyle.Text) & " Buyer : " & Trim(txtBuyer.Text)
		ElseIf Me.Tag = "factory" Then
			Common.History_Form_Id = 22
			Common.History_Transaction_Comments = "Cost No : " & Trim(txtCostNo.Text) & " Style : " & Trim(txtStyle.Text) & " Buyer : " & Trim(txtBuyer.Text)
		Else
			Common.History_Form_Id = 30
			Common.History_Transaction_Comments = "Cost No : " & Trim(txtCostNo.Text) & " Style : " & Trim(txtStyle.Text) & " Buyer : " & Trim(txtBuyer.Text)
		End If

		Common.History_Transaction_Type = OpType
		' The track-changes text entered through LabelTrackChanges is trimmed and cut to its first
		' 200 characters.
		Common.History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
		Common.History_Reason = reason
		Common.SaveHistory()

	End Sub

	Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelTrackChanges.Click
		' InputBox returns an empty string on Cancel, so cancelling replaces any earlier
		' track-changes text with an empty one.
		LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
	End Sub

	Private Sub LblLoadAllBasicTrims_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LblLoadAllBasicTrims.LinkClicked
		BasicTemplateHelp()
	End Sub

	Private Sub TextBoxTemplateName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTemplateName.KeyDown
		' F2 or Enter opens the same template search as the link label.
		If e.KeyCode = Windows.Forms.Keys.F2 Or e.KeyCode = Windows.Forms.Keys.Return Then
			BasicTemplateHelp()
		End If
	End Sub

	Private Sub TextBoxTemplateName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTemplateName.KeyUp
		' Clearing the name also clears the stored template id, so an old selection is not kept
		' once the box is empty.
		If Len(TextBoxTemplateName.Text) = 0 Then
			TextBoxTemplateName.Tag = ""
		End If
	End Sub

	''' <summary>
	''' Val gives 0 for an empty or non-numeric Tag, so the search only proceeds once both a buyer
	''' and a division id have been chosen. strSql starts as Nothing, which VB concatenates as an
	''' empty string. For example, buyer Tag "12" and division Tag "3" give " and B.BuyerId=12 and
	''' DeptId=3" as the search filter.
	''' </summary>
	Private Sub BasicTemplateHelp()
		Try
			Dim strSql As String
			If Val(txtBuyer.Tag) = 0 Then
				MsgBox("Select the Buyer", MsgBoxStyle.Information, Me.Text)
				txtBuyer.Focus()
				Exit Sub
			End If
			strSql = strSql & " and B.BuyerId=" & Val(txtBuyer.Tag)
			If Val(txtDivision.Tag) = 0 Then
				MsgBox("Select the Division", MsgBoxStyle.Information, Me.Text)
				txtDivision.Focus()
				Exit Sub
			End If
			strSql = strSql & " and DeptId=" & Val(txtDivision.Tag)

			Dim objSearch As New clsGblSearch
			Dim objBasicHelp As New clsGblSearch.BASICTEMPLATE_TYPE
			objBasicHelp = objSearch.BASICTEMPLATE_HELP(Trim(TextBoxTemplateName.Text), "Basic Template Help", strSql)
			' Only a confirmed selection updates the name, stores the id in the Tag and loads the
			' template lines. Any exception is shown in a message box.
			If objBasicHelp.Ret = True Then
				TextBoxTemplateName.Text = Trim(objBasicHelp.TemplateName)
				TextBoxTemplateName.Tag = Val(objBasicHelp.TemplateId)
				RetrieveTemplate(Val(TextBoxTemplateName.Tag))
			End If
			objSearch = Nothing
			objBasicHelp = Nothing
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
		End Try
	End Sub

	''' <summary>
	''' Runs USP_BasicTrim_Template_Edit through the web service with the template id as an Int64
	''' parameter. It turns the returned XML into the form-level DS, replacing its earlier contents.
	''' Table 0 must have rows and table 1 supplies the trim lines; otherwise it returns without
	''' touching the grid.
	''' </summary>
	Private Function RetrieveTemplate(ByVal lngTemplateId As Long)
		Dim objWs As New WovenServ.WovenService
		Dim intRow As Integer
		Dim SqlParam As WovenServ.SqlParameter
		Dim tblParam As WovenServ.SqlParameter()
		Dim objXML As New System.Xml.XmlDocument
		SqlParam = New WovenServ.SqlParameter
		Try
			SqlParam.DbType = WovenServ.DbType.Int64
			SqlParam.ParameterName = "@Basic_Trim_Template_id"
			SqlParam.Value = lngTemplateId
			tblParam = New WovenServ.SqlParameter() {SqlParam}
			Dim StrOut As String
			StrOut = objWs.FillDatasetFromProcedure("USP_BasicTrim_Template_Edit ", tblParam).OuterXml()
			objXML.LoadXml(StrOut)
			DS = modCommon.cnvtToDs(objXML)
			If DS.Tables.Count = 0 Then Exit Function
			If DS.Tables(0).Rows.Count = 0 Then Exit Function
			If DS.Tables(1).Rows.Count = 0 Then Exit Function
			' Setting MaxRows to the line count replaces whatever rows the trims grid held before.
			' Grid rows are 1-based while DataTable rows are 0-based, hence intRow + 1.
			GrdTrims.MaxRows = DS.Tables(1).Rows.Count
			For intRow = 0 To DS.Tables(1).Rows.Count - 1
				With GrdTrims
					.Row = intRow + 1
					.Col = 1
					' Each loaded line gets 1 in column 1 and "Common" in column 10. Ids for the
					' item and for each unit are kept in CellTag beside the visible codes, and
					' column 8 is left as it was.
					.Text = 1
					.Col = 2
					.Text = Trim(DS.Tables(1).Rows(intRow)("ItemDesc"))
					.CellTag = CStr(Val(DS.Tables(1).Rows(intRow)("TrimId")))
					.Col = 3
					' Consumption is shown with three decimals, so 0.5 becomes "0.500".
					.Text = Format(Val(DS.Tables(1).Rows(intRow)("Consumption")), "#0.000")
					.Col = 4
					.Text = Trim(DS.Tables(1).Rows(intRow)("ConsumptionUOMCode"))
					.CellTag = CStr(Val(DS.Tables(1).Rows(intRow)("Consumption_UomId")))
					.Col = 5
					.Text = CStr(Val(DS.Tables(1).Rows(intRow)("Rate")))
					.Col = 6
					.Text = Trim(DS.Tables(1).Rows(intRow)("RateUOMCode"))
					.CellTag = CStr(Val(DS.Tables(1).Rows(intRow)("Rate_UomId")))
					.Col = 7
					.Text = Trim(DS.Tables(1).Rows(intRow)("Currency"))
					.Col = 9
					.Text = Trim(DS.Tables(1).Rows(intRow)("Source"))
					.Col = 10
					.Text = "Common"
				End With

			Next
			' "FCostingApproval" and "factory" modes use the factory calculation; all other modes
			' use the standard one.
			If Me.Tag = "FCostingApproval" Or Me.Tag = "factory" Then
				TrimsCalculationsFactory()
			Else : TrimsCalculations()
			End If

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
		End Try

	End Function

	Private Sub Label32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


	End Sub


	Private Sub lblPacking_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblPacking.Click

	End Sub

	Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

	End Sub

	Private Sub ChckApp_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChckApp.CheckedChanged

	End Sub

	Private Sub GrdTrims_ButtonClicked(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ButtonClickedEvent) Handles GrdTrims.ButtonClicked
		With GrdTrims
			' Only a button in column 14 reacts, and only in the two factory modes, where it
			' reruns the factory trims calculation.
			Select Case .ActiveCol
				Case 14
					If Me.Tag = "FCostingApproval" Or Me.Tag = "factory" Then
						TrimsCalculationsFactory()
					Else

					End If
			End Select
		End With
	End Sub

	Private Sub GrdProcess_ButtonClicked(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ButtonClickedEvent) Handles GrdProcess.ButtonClicked

	End Sub

	Private Sub Panel20_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel20.Paint


	End Sub

	Private Sub LabelFactory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelFactory.Click
		' Builds an F2 key event and passes it to the factory box's KeyDown handler, so clicking
		' the label behaves like pressing F2 there.
		Dim eCode As New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)
		txtFactoryName_KeyDown(sender, eCode)
	End Sub


	Private Sub txtFactoryName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFactoryName.KeyDown
		If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.F2 Then
			' The lookup opens only while no factory id is stored; emptying the box through KeyUp
			' resets the id and allows a new lookup.
			If Val(txtFactoryName.Tag) <> 0 Then Exit Sub
			FactoryUnitHelp()
		End If
	End Sub

	Private Sub FactoryUnitHelp()
		Dim strCondition As String
		' No search is offered while OpType is empty. Results are limited to accounts whose
		' AccType is 'U' or 'S'. A chosen entry sets both the displayed name and the id in the
		' Tag.
		If OpType = "" Then Exit Sub
		Dim ObjTarg As New clsGblSearch
		Dim objGen As New clsGblSearch.GenMasterType
		strCondition = " And AccType in ('U','S') "

		objGen = ObjTarg.GeneralMaster(strCondition, "Production Unit Help", Trim(txtFactoryName.Text))
		If objGen.Ret = True Then
			txtFactoryName.Text = Trim(objGen.AccName)
			txtFactoryName.Tag = Val(objGen.AccId)
		End If
	End Sub


	Private Sub txtFactoryName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFactoryName.KeyUp
		' Text of only spaces also counts as empty here; the id resets to 0 and the box is fully
		' cleared.
		If Trim(txtFactoryName.Text).Length = 0 Then
			txtFactoryName.Tag = 0
			txtFactoryName.Text = ""
		End If
	End Sub

End Class
