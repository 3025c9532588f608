' Builds the sample entry form's data into one DataSet and sends it, as XML, to the woven web
' service together with the photo bytes. The header values come from the form's text boxes,
' options and Tag values, and five child tables are filled from the assortment, fabric, trim,
' process and approval grids. Each row carries the current OpType, so the same routine serves save
' and delete. A positive number returned by the service counts as success: the sample number is
' shown, history is recorded and the form is reinitialised. Any other non-empty reply is shown as
' an error and the form keeps its contents.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml
Imports Target.common
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing
Partial Public Class frmSample
	Inherits System.Windows.Forms.Form
	Private Sub SampleSAve()
		Dim i, t, SizeNo As Integer
		Dim ColorId As Integer
		Dim TempPhoto() As Byte
		Dim BuyerName, GarmntName, MerchName As String
		Dim cellno, cellno1, cellno2, ColNo, RowNo As Long
		Dim KTNo As Long
		Dim delreqdate As String
		Dim objSAMP As WovenServ.WovenService
		Dim datestr, sentdate, ReqTime As String
		Dim r2 As DataRow
		Dim dsSAMP As DataSet
		Dim dtTable As DataTable
		Dim SZ, OPdate As String
		Dim filename, HdrValue As String
		Dim XmlFile As XmlDocument
		Dim ftype As String
		Dim MemoS As IO.MemoryStream
		Dim ex, ex1 As Exception
		Dim sampnoStr As String
		Dim BuyerId As Integer
		Dim thedatetime As Date
		Dim hdDemoRetVal As String

		' Validation only runs for non-delete operations, so a delete posts whatever the form
		' currently shows. If either check fails, the method leaves before the wait cursor is set
		' and before anything is sent.
		If OpType <> "Delete" Then
			If Valid_ToSave() = False Then Exit Sub
			If Detail_ToSave() = False Then Exit Sub
		End If

		' Every table built below is added to this one DataSet, and GetXMLDoc serialises the whole
		' set for the service call.
		dsSAMP = New DataSet("SampleHdr")
		cellno = 0
		ColNo = 0
		cellno1 = 0
		KTNo = 0
		cellno2 = 0
		XmlFile = New XmlDocument
		objSAMP = New WovenServ.WovenService
		' Once the wait cursor is set, every later exit path puts it back to Default: the image
		' catch, the service catch, and the reset after the call.
		Me.Cursor = Cursors.WaitCursor

		Dim SampleTypeDesc As String
		SampleTypeDesc = Trim(cboSampleType.Text)
		Dim SamplestyleDesc As String
		If OptKnitted.Checked = True Then
			SamplestyleDesc = "K"
		ElseIf OptWoven.Checked = True Then
			SamplestyleDesc = "W"
		End If

		' Generate Sample Header Xml
		dtTable = New DataTable("tblSampleHdr")
		' The column types determine how assigned values are stored. Val returns a Double, and the
		' DataRow converts it to the Int32 or Int64 of its column. Non-numeric text gives 0
		' through Val.
		With dtTable
			.Columns.Add("SampsNo", Type.GetType("System.Int32"))
			.Columns.Add("Finyear", Type.GetType("System.Int32"))
			.Columns.Add("SampNo", Type.GetType("System.Int32"))
			.Columns.Add("SampDate", Type.GetType("System.String"))
			.Columns.Add("BuyerID", Type.GetType("System.Int32"))
			.Columns.Add("GarmentID", Type.GetType("System.Int32"))
			.Columns.Add("CountryID", Type.GetType("System.Int32"))
			.Columns.Add("CompID", Type.GetType("System.Int32"))
			.Columns.Add("Quantity", Type.GetType("System.Int32"))
			.Columns.Add("Instructions", Type.GetType("System.String"))
			.Columns.Add("PatternType", Type.GetType("System.String"))
			.Columns.Add("Purpose", Type.GetType("System.String"))
			.Columns.Add("FabricWash", Type.GetType("System.String"))
			.Columns.Add("GmtWash", Type.GetType("System.String"))
			.Columns.Add("DelReqDate", Type.GetType("System.String"))
			.Columns.Add("MFinished", Type.GetType("System.String"))
			.Columns.Add("UserID", Type.GetType("System.Int32"))
			.Columns.Add("WashDesc", Type.GetType("System.String"))
			.Columns.Add("Style", Type.GetType("System.String"))
			.Columns.Add("EnqNo", Type.GetType("System.Int32"))
			.Columns.Add("OrderID", Type.GetType("System.String"))
			.Columns.Add("Type", Type.GetType("System.String"))
			.Columns.Add("SBoth", Type.GetType("System.String"))
			.Columns.Add("Others", Type.GetType("System.String"))
			.Columns.Add("OrderNo", Type.GetType("System.String"))
			.Columns.Add("IpoNo", Type.GetType("System.Int32"))
			.Columns.Add("OrderDt", Type.GetType("System.String"))
			.Columns.Add("SampleType", Type.GetType("System.String"))
			.Columns.Add("GarmentType", Type.GetType("System.String"))
			.Columns.Add("FabType", Type.GetType("System.String"))
			.Columns.Add("GSM", Type.GetType("System.Double"))
			.Columns.Add("Wgt", Type.GetType("System.Double"))
			.Columns.Add("ArtNo", Type.GetType("System.String"))
			.Columns.Add("Reference", Type.GetType("System.String"))
			.Columns.Add("ReqTime", Type.GetType("System.String"))
			.Columns.Add("ImporterID", Type.GetType("System.Int32"))
			.Columns.Add("AmendHis", Type.GetType("System.String"))
			.Columns.Add("Label", Type.GetType("System.String"))
			.Columns.Add("SeasonID", Type.GetType("System.Int32"))
			.Columns.Add("SuppId", Type.GetType("System.Int64"))
			.Columns.Add("Optype", Type.GetType("System.String"))
			.Columns.Add("ModelNo", Type.GetType("System.String"))
			.Columns.Add("UOMId", Type.GetType("System.Int64"))
			.Columns.Add("WITHGSP", Type.GetType("System.String"))
			.Columns.Add("CostNo", Type.GetType("System.Double"))
			.Columns.Add("Fabric", Type.GetType("System.String"))
			.Columns.Add("PackingIns", Type.GetType("System.String"))
			.Columns.Add("SampleSize", Type.GetType("System.String"))
			.Columns.Add("FabricOrigin", Type.GetType("System.String"))
			.Columns.Add("CadRcdDate", Type.GetType("System.String"))
			.Columns.Add("OriginalSampleReceiptDate", Type.GetType("System.String"))
			.Columns.Add("FabricRcdTargetDate", Type.GetType("System.String"))
			.Columns.Add("FabricRcdDate", Type.GetType("System.String"))
			.Columns.Add("SampleSendingDate", Type.GetType("System.String"))
			.Columns.Add("EmbroideryDesc", Type.GetType("System.String"))
			.Columns.Add("PrintDesc", Type.GetType("System.String"))
			.Columns.Add("DivId", Type.GetType("System.Int64"))
			.Columns.Add("OrigSampleReq", Type.GetType("System.String"))
			.Columns.Add("Approved", Type.GetType("System.String"))
		End With

		'Generate Sample Header Xml
		r2 = dtTable.NewRow
		' SampsNo is taken from the displayed text, while SampNo is taken from the text box's Tag,
		' so the two can differ.
		r2("SampsNo") = Val(txtSampNo.Text)
		r2("Finyear") = Val(finyear)
		r2("SampNo") = Val(txtSampNo.Tag)


		' The sample date is packed as year, two-digit month and two-digit day. For example, month
		' 3 and day 5 give the year followed by 0305. Because of the CDate call, the text must
		' parse as a date, or this line throws.
		SZ = CStr(Year(CDate(txtSampDt.Text)) & IIf(Month(txtSampDt.Text) < 10, "0" & CStr(Month(txtSampDt.Text)), Month(txtSampDt.Text)) & IIf(Microsoft.VisualBasic.DateAndTime.Day(CDate(txtSampDt.Text)) < 10, "0" & CStr(DateAndTime.Day(txtSampDt.Text)), DateAndTime.Day(txtSampDt.Text)))

		r2("SampDate") = SZ
		r2("BuyerID") = Val(txtBuyer.Tag)
		r2("GarmentID") = Val(txtGarDesc.Tag)
		r2("CountryID") = 0
		r2("CompID") = Val(txtCompany.Tag)
		r2("Quantity") = Val(txtTotAssort.Text)
		r2("Instructions") = Trim(txtSpecialInst.Text)
		r2("PatternType") = Trim(txtPatternUse.Text)
		r2("Purpose") = Trim(TextBoxSampleRef.Text)
		r2("WashDesc") = Trim(txtWashDesc.Text)
		r2("FabricWash") = ""
		r2("GMTWash") = ""

		' When the time text is not a valid date or time, Now.Date is formatted. That value is
		' midnight, so it always gives 00:00:00.
		If IsDate(txtReqTime.Text) = True Then
			r2("ReqTime") = Format(CDate(txtReqTime.Text), "HH:mm:ss")
		Else
			r2("ReqTime") = Format(Now.Date, "HH:mm:ss")
		End If
		' An invalid or empty delivery request date falls back to today's date before the same
		' year-month-day packing.
		If IsDate(txtDelReqOn.Text) = True Then
			delreqdate = txtDelReqOn.Text
		Else
			delreqdate = CStr(DateAndTime.Today)
		End If

		datestr = CStr(Year(CDate(delreqdate)) & IIf(Month(CDate(delreqdate)) < 10, "0" & CStr(Month(CDate(delreqdate))), Month(CDate(delreqdate))) & IIf(Microsoft.VisualBasic.DateAndTime.Day(CDate(delreqdate)) < 10, "0" & CStr(DateAndTime.Day(CDate(delreqdate))), DateAndTime.Day(CDate(delreqdate))))
		r2("DelReqDate") = datestr

		' MFinished here and Approved further down are both driven by the same entry-finished
		' check box, so they always hold the same Y or N.
		r2("MFinished") = IIf(chkEntryFinished.Checked = True, "Y", "N")
		r2("UserId") = Val(txtMerchand.Tag)
		r2("Style") = Trim(txtStyle.Text)

		' The order type letter goes into the form-level strType: R for Regular, E for Enquiry, C
		' for Costing, and G when none of these three options is checked.
		If OptRegular.Checked = True Then
			strType = "R"
		ElseIf OptEnquiry.Checked = True Then
			strType = "E"
		ElseIf OptCosting.Checked = True Then
			strType = "C"
		Else
			strType = "G"
		End If

		r2("OrderID") = 0
		r2("Type") = strType
		r2("OrderNo") = Trim(txtOrderNo.Text)
		r2("IpoNo") = 0
		If IsDate(txtOrderDT.Text) = True Then
			OPdate = txtOrderDT.Text
		Else
			OPdate = CStr(DateAndTime.Today)
		End If
		sentdate = CStr(Year(CDate(OPdate)) & IIf(Month(CDate(OPdate)) < 10, "0" & CStr(Month(CDate(OPdate))), Month(CDate(OPdate))) & IIf(Microsoft.VisualBasic.DateAndTime.Day(CDate(OPdate)) < 10, "0" & CStr(Microsoft.VisualBasic.DateAndTime.Day(CDate(OPdate))), Microsoft.VisualBasic.DateAndTime.Day(CDate(OPdate))))
		' OrderDt is always sent as the fixed 19000101 placeholder, whatever the order date text
		' holds.
		r2("OrderDt") = "19000101"
		r2("SBoth") = ""
		r2("Others") = ""
		r2("SampleType") = Trim(SampleTypeDesc)
		r2("GarmentType") = ""
		r2("FabType") = ""
		r2("ArtNo") = Trim(txtArtNo.Text)
		r2("Reference") = Trim(txtReference.Text)
		r2("GSM") = 0
		r2("ImporterID") = 0
		r2("AmendHis") = Trim(txtAmend.Text)
		r2("Wgt") = 0
		r2("Label") = ""
		r2("SeasonID") = Val(txtSeason.Tag)
		r2("SuppId") = Val(txtSupplier.Tag)
		r2("OpType") = OpType

		r2("ModelNo") = Trim(txtModelNo.Text)
		r2("UOMId") = Val(txtUOM.Tag)
		If chkWithGSP.Checked = True Then
			r2("WITHGSP") = "Y"
		Else
			r2("WITHGSP") = "N"
		End If

		' EnqNo and CostNo both read txtIpoNo.Tag. Only the one matching the selected option
		' receives it, and the other gets 0, so at most one of them is non-zero.
		If OptEnquiry.Checked = True Then
			r2("EnqNo") = Val(txtIpoNo.Tag)
		Else
			r2("EnqNo") = 0
		End If
		If OptCosting.Checked = True Then
			r2("CostNo") = Val(txtIpoNo.Tag)
		Else
			r2("CostNo") = 0
		End If


		r2("Fabric") = Trim(txtFabric.Text)
		r2("PackingIns") = Trim(txtPacking.Text)

		r2("FabricOrigin") = Trim(TxtFabricOrigin.Text)
		r2("SampleSize") = Trim(TxtSampleSize.Text)

		' A CAD received date is only sent when the picker's check box is ticked. Otherwise the
		' 19000101 placeholder is sent instead of the picker value.
		If DateTimePickerCadRcdDate.Checked = True Then
			r2("CadRcdDate") = DtToYMD(DateTimePickerCadRcdDate.Value)
		Else
			r2("CadRcdDate") = "19000101"
		End If

		r2("OriginalSampleReceiptDate") = Trim(txtOriginalSampleReceiptDate.Text)
		r2("FabricRcdTargetDate") = Trim(txtFabricRcdTargetDate.Text)
		r2("FabricRcdDate") = Trim(txtFabricRcdDate.Text)
		r2("SampleSendingDate") = Trim(txtSampleSendingDate.Text)
		r2("EmbroideryDesc") = Trim(txtEmbroideryDesc.Text)
		r2("PrintDesc") = Trim(TextBoxPrintDesc.Text)
		r2("DivId") = Val(TextBoxDivision.Tag)

		' The comparison result is converted to text and back to a Boolean under Option Strict
		' Off. In effect, OrigSampleReq is Y only when the first combo entry is selected.
		If Trim(ComboBoxOrgSampleRef.SelectedIndex = 0) Then
			r2("OrigSampleReq") = "Y"
		Else
			r2("OrigSampleReq") = "N"
		End If

		If chkEntryFinished.Checked = True Then
			r2("Approved") = "Y"
		Else
			r2("Approved") = "N"
		End If

		dtTable.Rows.Add(r2)

		dsSAMP.Tables.Add(dtTable)

		' Each assortment cell becomes its own row, with a colour taken from column 1 and a size
		' label read from row 1 of the same column.
		dtTable = New DataTable("tblSampleAssort")
		With dtTable
			.Columns.Add("SampNo", Type.GetType("System.Int32"))
			.Columns.Add("OrdID", Type.GetType("System.Int32"))
			.Columns.Add("Colour", Type.GetType("System.String"))
			.Columns.Add("OrdQty", Type.GetType("System.Int32"))
			.Columns.Add("Asize", Type.GetType("System.String"))
			.Columns.Add("SizeSlno", Type.GetType("System.String"))
			.Columns.Add("ColorSlno", Type.GetType("System.String"))
			.Columns.Add("OpType", Type.GetType("System.String"))
			.Columns.Add("ColorId", Type.GetType("System.Int32"))
		End With


		Dim strcolour As String
		RowNo = 0
		RowNo = 2
		' Scanning starts at row 2 because row 1 holds the size headings. A row is used only when
		' column 2 is non-blank, because Len of the trimmed text is treated as a Boolean.
		Do While RowNo <= grdAssort.MaxRows
			grdAssort.Row = RowNo
			grdAssort.Col = 2
			If Len(Trim(grdAssort.Text)) Then
				grdAssort.Row = RowNo
				grdAssort.Col = 1
				strcolour = Trim(grdAssort.Text)
				' The colour id comes from the CellTag of the colour cell, while the colour name
				' comes from its text.
				ColorId = CInt(Val(grdAssort.CellTag))
				Dim i1 As Long
				i1 = 2
				' Columns 2 through MaxCols minus 1 are read, so the last grid column is never
				' sent.
				Do While i1 <= (grdAssort.MaxCols - 1)
					r2 = dtTable.NewRow
					r2("SampNo") = Val(txtSampNo.Tag)
					r2("OrdID") = Val(txtOrderNo.Tag)
					r2("Colour") = Trim(strcolour)
					grdAssort.Row = 1
					grdAssort.Col = CLng(i1)
					r2("Asize") = Trim(grdAssort.Text)
					grdAssort.Row = RowNo
					grdAssort.Col = CLng(i1)
					r2("OrdQty") = Val(grdAssort.Text)
					' The serial numbers are grid positions shifted down by one. For example, row
					' 3 and column 4 give ColorSlno 2 and SizeSlno 3.
					r2("SizeSlno") = Val(i1) - 1
					r2("ColorSlno") = Val(RowNo) - 1
					r2("OpType") = Trim(OpType)
					r2("ColorId") = Val(ColorId)
					dtTable.Rows.Add(r2)
					i1 = i1 + 1
				Loop
			End If

			RowNo = RowNo + 1
		Loop

		dsSAMP.Tables.Add(dtTable)

		dtTable = New DataTable("tblSampleFabricDtl")
		With dtTable
			.Columns.Add("SampNo", Type.GetType("System.Int32"))
			.Columns.Add("FabID", Type.GetType("System.Int32"))
			.Columns.Add("Position", Type.GetType("System.String"))
			.Columns.Add("Fabric_ColorId", Type.GetType("System.Int32"))
			.Columns.Add("Garment_ColorId", Type.GetType("System.Int32"))
			.Columns.Add("Qty", Type.GetType("System.Int32"))
			.Columns.Add("Cons", Type.GetType("System.Double"))
			.Columns.Add("UOMId", Type.GetType("System.Int32"))
			.Columns.Add("Allow", Type.GetType("System.Double"))
			.Columns.Add("TotCons", Type.GetType("System.Double"))
			.Columns.Add("StylishId", Type.GetType("System.Int32"))
			.Columns.Add("FromTorsatra", Type.GetType("System.String"))
			.Columns.Add("MainFabric", Type.GetType("System.String"))
			.Columns.Add("Source", Type.GetType("System.String"))
			.Columns.Add("SuppId", Type.GetType("System.Int32"))
			.Columns.Add("Remarks", Type.GetType("System.String"))
			.Columns.Add("SLNo", Type.GetType("System.Int32"))
			.Columns.Add("OpType", Type.GetType("System.String"))
		End With

		Dim iRow1 As Long
		iRow1 = 1
		' A fabric row is sent only when column 1 holds 1. SLNO counts only the rows that are
		' sent, so ticking rows 1 and 3 yields SLNO 1 and 2.
		Do While iRow1 <= grdFabDetails.MaxRows
			grdFabDetails.Row = iRow1
			grdFabDetails.Col = 1
			If Val(grdFabDetails.Text) = 1 Then
				r2 = dtTable.NewRow
				With grdFabDetails
					ColNo = ColNo + 1
					.Row = iRow1
					r2("SampNo") = Val(txtSampNo.Tag)
					r2("SLNO") = Val(ColNo)

					.Col = 2
					' Columns mix two kinds of source: ids are read from CellTag, while quantities
					' and free text are read from Text. Changing the grid layout means changing
					' these column numbers to match.
					r2("FabID") = Val(.CellTag)
					.Col = 5
					r2("Position") = Trim(.Text)
					.Col = 6
					r2("Fabric_ColorId") = Val(.CellTag)
					.Col = 7
					r2("Garment_ColorId") = Val(.CellTag)
					.Col = 8
					r2("Qty") = Val(.Text)
					.Col = 9
					r2("Cons") = Val(.Text)
					.Col = 10
					r2("UOMId") = Val(.CellTag)
					.Col = 11
					r2("Allow") = Val(.Text)
					.Col = 12
					r2("TotCons") = Val(.Text)
					.Col = 13
					r2("StylishId") = Val(.CellTag)
					.Col = 14
					If Val(.Text) = 1 Then
						r2("FromTorsatra") = "Y"
					Else
						r2("FromTorsatra") = "N"
					End If

					' Main fabric, supplier and remarks are located through named column constants
					' rather than literal positions, so they follow those constants' values.
					.Col = COLFABMainFabric
					If Val(.Text) = 1 Then
						r2("MainFabric") = "Y"
					Else
						r2("MainFabric") = "N"
					End If

					.Col = 16
					r2("Source") = Trim(.Text)
					.Col = ColFABSupplier
					r2("SuppId") = Val(.CellTag)
					.Col = ColFABRemarks
					r2("Remarks") = Trim(.Text)

					r2("OpType") = Trim(OpType)
					dtTable.Rows.Add(r2)
				End With
			End If

			iRow1 = iRow1 + 1
		Loop
		dsSAMP.Tables.Add(dtTable)


		' Generate TrimDetail Xml
		dtTable = New DataTable("tblSampleTrims")
		With dtTable
			.Columns.Add("SampNo", Type.GetType("System.Int32"))
			.Columns.Add("TrimID", Type.GetType("System.Int32"))
			.Columns.Add("Garment_ColorId", Type.GetType("System.Int32"))
			.Columns.Add("GrSize", Type.GetType("System.String"))
			.Columns.Add("Qty", Type.GetType("System.Int32"))
			.Columns.Add("Cons", Type.GetType("System.Double"))
			.Columns.Add("UOMId", Type.GetType("System.Int32"))
			.Columns.Add("Allow", Type.GetType("System.Double"))
			.Columns.Add("TotCons", Type.GetType("System.Double"))
			.Columns.Add("StylishId", Type.GetType("System.Int32"))
			.Columns.Add("FromTorsatra", Type.GetType("System.String"))
			.Columns.Add("source", Type.GetType("System.String"))
			.Columns.Add("suppId", Type.GetType("System.Int32"))
			.Columns.Add("Remarks", Type.GetType("System.String"))
			.Columns.Add("TSLNO", Type.GetType("System.Int32"))
			.Columns.Add("OpType", Type.GetType("System.String"))
		End With


		Dim iRow2 As Long
		iRow2 = 1
		' Trim rows follow the same rule as fabric rows: column 1 must hold 1, and TSLNO numbers
		' only the included rows, starting at 1.
		Do While iRow2 <= grdTrimDetails.MaxRows
			grdTrimDetails.Row = iRow2
			grdTrimDetails.Col = 1
			If Val(grdTrimDetails.Text) = 1 Then
				r2 = dtTable.NewRow
				With grdTrimDetails
					cellno1 = cellno1 + 1
					.Row = iRow2
					r2("SampNo") = Val(txtSampNo.Tag)
					r2("TSLNO") = Val(cellno1)

					.Col = 2
					r2("TrimID") = Val(.CellTag)
					.Col = 3
					r2("Garment_ColorId") = Val(.CellTag)
					.Col = 4
					' GrSize is the only trim value taken as text without Val, so whatever is
					' typed in column 4 is sent trimmed.
					r2("GrSize") = Trim(.Text)
					.Col = 5
					r2("Qty") = Val(.Text)
					.Col = 6
					r2("Cons") = Val(.Text)
					.Col = 7
					r2("UOMId") = Val(.CellTag)
					.Col = 8
					r2("Allow") = Val(.Text)
					.Col = 9
					r2("TotCons") = Val(.Text)
					.Col = 10
					r2("StylishId") = Val(.CellTag)
					.Col = 11
					If Val(.Text) = 1 Then
						r2("FromTorsatra") = "Y"
					Else
						r2("FromTorsatra") = "N"
					End If
					.Col = 12
					r2("source") = Trim(.Text)

					.Col = 13
					r2("suppId") = Val(.CellTag)
					.Col = 14
					r2("Remarks") = Trim(.Text)
					r2("OpType") = Trim(OpType)
					dtTable.Rows.Add(r2)
				End With
			End If

			iRow2 = iRow2 + 1
		Loop

		dsSAMP.Tables.Add(dtTable)

		dtTable = New DataTable("tblProdProcess")
		With dtTable
			.Columns.Add("SampNo", Type.GetType("System.Int32"))
			.Columns.Add("ProdProcessID", Type.GetType("System.Int32"))
			.Columns.Add("SLNo", Type.GetType("System.Int32"))
			.Columns.Add("OpType", Type.GetType("System.String"))
		End With

		Dim iRow3 As Long
		iRow3 = 1
		' A process row is included when the CellTag of column 1 is non-zero, so rows whose
		' process has no id set are skipped.
		Do While iRow3 <= grdProcessDetails.MaxRows
			grdProcessDetails.Row = iRow3
			grdProcessDetails.Col = 1
			If Not Val(grdProcessDetails.CellTag) = 0 Then
				r2 = dtTable.NewRow
				With grdProcessDetails
					cellno2 = cellno2 + 1
					.Row = iRow3
					r2("SampNo") = Val(txtSampNo.Tag)
					.Col = 1
					r2("ProdProcessID") = Val(.CellTag)
					r2("SLNO") = Val(cellno2)
					r2("OpType") = Trim(OpType)
					dtTable.Rows.Add(r2)
				End With
			End If

			iRow3 = iRow3 + 1
		Loop

		dsSAMP.Tables.Add(dtTable)

		dtTable = New DataTable("tblAPP")
		With dtTable
			.Columns.Add("SampNo", Type.GetType("System.Int32"))
			.Columns.Add("AppDesc", Type.GetType("System.String"))
			.Columns.Add("ExpDt", Type.GetType("System.String"))
			.Columns.Add("SentDt", Type.GetType("System.String"))
			.Columns.Add("Remarks", Type.GetType("System.String"))
			.Columns.Add("SLNO", Type.GetType("System.String"))
			.Columns.Add("OpType", Type.GetType("System.String"))
		End With

		Dim iRow4 As Long
		Dim iCount4 As Integer
		iRow4 = 1
		' An approval row is included when column 1 has any text. The iCount4 counter starts at
		' the default 0, so the first included row gets SLNO 1.
		Do While iRow4 <= grdAppDetails.MaxRows
			grdAppDetails.Row = iRow4
			grdAppDetails.Col = 1
			If Not Len(grdAppDetails.Text) = 0 Then
				r2 = dtTable.NewRow
				With grdAppDetails
					iCount4 = iCount4 + 1
					.Row = iRow4
					r2("SampNo") = Val(txtSampNo.Tag)
					.Col = 1
					r2("AppDesc") = Trim(.Text)
					.Col = 2
					' A column 2 value that parses as a date is packed as year, month and day.
					' Anything else becomes 19000101.
					If IsDate(.Text) = True Then
						sentdate = CStr(Year(CDate(.Text)) & IIf(Month(CDate(.Text)) < 10, "0" & CStr(Month(CDate(.Text))), Month(CDate(.Text))) & IIf(Microsoft.VisualBasic.DateAndTime.Day(CDate(.Text)) < 10, "0" & CStr(Microsoft.VisualBasic.DateAndTime.Day(CDate(.Text))), Microsoft.VisualBasic.DateAndTime.Day(CDate(.Text))))
					Else
						sentdate = "19000101"
					End If
					r2("ExpDt") = sentdate
					r2("SLNO") = Val(iCount4)
					r2("OpType") = Trim(OpType)
					dtTable.Rows.Add(r2)
				End With
			End If
			iRow4 = iRow4 + 1
		Loop
		dsSAMP.Tables.Add(dtTable)


		' An error while reading the image is reported and the save is abandoned, so the form
		' keeps its contents.
		Try
			' With no picture in the picture box, a single zero byte is sent as the photo.
			ReDim TempPhoto(0)
			TempPhoto(0) = 0
			If pbxPhoto.Image Is Nothing Then
				ReDim TempPhoto(0)
				TempPhoto(0) = 0
			Else
				MemoS = New IO.MemoryStream
				' The bytes finally sent come from CompressImage applied to TempImg. The stream
				' contents assigned just before are replaced by that result.
				Me.TempImg.Save(MemoS, Me.TempImg.RawFormat)
				ReDim TempPhoto(MemoS.GetBuffer.Length - 1)
				TempPhoto = MemoS.GetBuffer
				TempPhoto = CompressImage(TempImg)
				MemoS.Close()
			End If
		Catch ex
			Me.Cursor = Cursors.Default
			MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
			Exit Sub
		End Try

		' The file name from CreateFileName is passed to the service together with the XML and the
		' photo bytes.
		filename = CreateFileName("SampleSave")
		objSAMP = New WovenServ.WovenService()
		Try

			' HdrValue holds the service's reply. Numeric text above zero is treated as a sample
			' number, and anything else as a message.
			HdrValue = objSAMP.kSampleSave(GetXMLDoc(dsSAMP), filename, TempPhoto)

		Catch ex1
			Me.Cursor = Cursors.Default
			MsgBox(ex1.Message, MsgBoxStyle.Critical, Text)
			Exit Sub
		End Try

		objSAMP.Dispose()
		Me.Cursor = Cursors.Default

		' A reply such as "0" has Val 0 but a non-empty text, so it is shown as an error. A
		' positive number is written back to txtSampNo before HistorySave runs, so HistorySave
		' sees the new number.
		If Val(HdrValue) > 0 Then
			Me.Cursor = Cursors.Default
			txtSampNo.Text = Val(HdrValue)

			HistorySave()

			If OpType <> "Delete" Then
				txtSampNo.Text = Val(HdrValue)
				MsgBox("Record Saved", MsgBoxStyle.Information, Text)
			Else
				MsgBox("Record Deleted", MsgBoxStyle.Information, Text)
			End If
		ElseIf Len(Trim(HdrValue)) Then
			MsgBox(HdrValue, MsgBoxStyle.Critical, Text)
			Exit Sub
		End If

		' Init is reached after a successful save or delete, and also when the reply is empty, in
		' which case no message is shown at all.
		Init()
	End Sub
End Class
