' Builds a month-by-buyer order projection report as HTML and shows it in a report window.
' Win_Projection first expands the requested date range into a list of months. It then fetches
' summed projection quantities per buyer and month through the web service, and walks every buyer
' in the buyer master. For each month it looks up that buyer's quantity in the first result set to
' fill a cell, keeping row and column totals. The page is written to Report.html under the common
' application data path and opened in a new frmReports, while the other handlers forward link
' clicks to help routines or close the form.
Option Strict Off
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.IO
Partial Public Class frmSchedule
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Hands the company link click to CompanyHelp.
	''' </summary>
	Private Sub LiCompanyName_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LiCompanyName.LinkClicked
		CompanyHelp()
	End Sub
	Private Sub LiLblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiLblBuyer.Click
		BuyerHelp()
	End Sub
	
	''' <summary>
	''' Closes this form only; any report window already opened stays open.
	''' </summary>
	Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
		Me.Close()
	End Sub
	''' <summary>
	''' The report covers whole months from strFromDt's month to StrToDt's month inclusive;
	''' lngCompId of 0 reports all companies, otherwise rows are limited to that company and
	''' strCompany names it in the title.
	''' </summary>
	Public Sub Win_Projection(ByVal strFromDt As String, ByVal StrToDt As String, ByVal StrCond As String, Optional ByVal strCompany As String = "", Optional ByVal lngCompId As Long = 0, Optional ByVal StrCaption As String = "", Optional ByVal intDelType As Integer = 1)
		Dim Ds As New DataSet
		
		Dim MyDelivery() As DelStruct
		Dim tmp() As Double
		
		
		Dim Qry As String
		Dim HtmlStr As String
		
		Dim l_DelTotal As Double
		Dim BuyerCond, strBnBuyers, strBnSupp As String
		Dim i As Integer
		Dim j, lngRow As Long
		Dim ItmTotal() As Double
		Dim strHeading As String
		Dim l_ts As Long
		Dim l_BuyTot, tmpfrom As String
		Dim strFilter As String
		Dim g_dstmp As New Target.WovenServ.WovenService
		Dim l_strType As String
		Dim l_CellQty As Double
		tmp = New Double(13) {}
		Try
			If Len(Trim(StrCond)) > 0 Then StrCaption = StrCaption & vbCrLf & " Period : " & MonthName(Month(strFromDt)) & "-" & VB.Year(strFromDt) & " to " & MonthName(Month(StrToDt)) & "-" & VB.Year(StrToDt)
			' l_ts becomes the table's pixel width: 90 to start, 70 per month added in the loop
			' and 80 for the final month, so Jan to Mar gives 90 + 70 + 70 + 80 = 310.
			l_ts = 90
			l_BuyTot = strFromDt
			i = 0
			ReDim Preserve MyDelivery(1)
			' The loop stops once the month just reached is StrToDt's month or later, so
			' there are always at least two months. For example, Jan to Mar gives Jan, Feb, Mar in
			' slots 1 to 3, with UBound 4.
			Do 
				i = i + 1
				ReDim Preserve MyDelivery(UBound(MyDelivery) + 1)
				MyDelivery(i).intMonth = Month(l_BuyTot)
				MyDelivery(i).IntYear = VB.Year(l_BuyTot)
				MyDelivery(i).intSlNo = i
				l_ts = l_ts + 70
				l_BuyTot = DateAdd("M", 1, CDate(l_BuyTot))
				If (VB.Year(l_BuyTot) * 12 + Month(l_BuyTot)) >= (VB.Year(StrToDt) * 12 + Month(StrToDt)) Then
					i = i + 1
					ReDim Preserve MyDelivery(UBound(MyDelivery) + 1)
					MyDelivery(i).intMonth = Month(l_BuyTot)
					MyDelivery(i).IntYear = VB.Year(l_BuyTot)
					MyDelivery(i).intSlNo = i
					l_ts = l_ts + 80
					Exit Do
				End If
			Loop 
			If Val(lngCompId) = 0 Then
				strBnSupp = "Order Projection Month Wise"
			Else
				strBnSupp = "Order Project For the " & Trim(strCompany)
			End If
			strHeading = strHeading & " Between the " & MonthName(Month(strFromDt)) & " " & VB.Year(strFromDt) & " And " & MonthName(Month(StrToDt)) & " " & VB.Year(StrToDt)
			HtmlStr = HtmlStr & "<Html><Body>"
			
			'Title
			HtmlStr = HtmlStr & "<center><Font  face=verdana Color=black size=2><u><b> " & strBnSupp & " </b></u></font></center><Br>"
			HtmlStr = HtmlStr & "<center><Font  face=verdana Color=black size=1>" & strHeading & "</font></center>"
			'Table
			HtmlStr = HtmlStr & "<BR><TABLE border=1 cellspacing=0 bordercolordark=White  bordercolorlight=Gray width=" & Val(l_ts) & " id=AutoNumber1 >"
			
			'Fields
			HtmlStr = HtmlStr & "<TR bordercolordark=White  bordercolorlight=Gray>"
			HtmlStr = HtmlStr & "<TD Width=180 ><Font   face=verdana Color=black size=0.1cm>Buyer</TD>"
			
			' Header cells use slots 1 to UBound - 1, skipping the empty slot 0 and the unused
			' slot at the end.
			For j = LBound(MyDelivery) + 1 To UBound(MyDelivery) - 1
				HtmlStr = HtmlStr & "<TD Width=80 align = Right ><Font   face=verdana Color=black size=0.1cm>" & MonthName(MyDelivery(j).intMonth, True) & "-" & Val(MyDelivery(j).IntYear) & "</TD>"
			Next 
			
			' After the loop j equals UBound(MyDelivery), so ItmTotal has a slot for every month
			' index; for Jan to Mar j is 4.
			ReDim ItmTotal(j)
			HtmlStr = HtmlStr & "<TD Width=110 align = Right><Font face=verdana Color=black size=0.1cm>" & "Total" & "</TD>"
			HtmlStr = HtmlStr & "</TR>"
			
			' Months are compared as year * 12 + month so the inclusive range crosses year ends;
			' March 2023 becomes 2023 * 12 + 3 = 24279.
			strFilter = " And (Yrs * 12 + mnth) Between " & (VB.Year(strFromDt) * 12 + Month(strFromDt)) & " And " & (VB.Year(StrToDt) * 12 + Month(StrToDt))
			If Val(lngCompId) <> 0 Then strFilter = strFilter & " And O.CompanyId = " & lngCompId
			Qry = " Select Buyer as Buyer, O.BuyerId," & _
					"   Sum(nQty) as OrderQty, " & _
					" mnth as Mth, Yrs as Yr From  tblProjectionDtl O, tblCompanyMst C, tblBuyerMst B Where " & _
					" O.CompanyId = C.CompanyId" & _
					" And O.BuyerId = B.BuyerId " & _
					strFilter & _
					" Group By Buyer , O.BuyerId, mnth, Yrs " & _
					" Order By Buyer, mnth, Yrs "
			Dim strXML As String = Nothing
			g_dstmp = New Target.WovenServ.WovenService

			Ds = New DataSet
			strXML = g_dstmp.ExecuteQuery(Trim(Qry)).OuterXml
			Ds = GetDataSet(strXML, "")
			' With no table in the converted result, the cursor is reset, a warning shown, and no
			' report file is written.
			If Ds.Tables.Count = 0 Then
				Me.Cursor = System.Windows.Forms.Cursors.Default
				MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
				Exit Sub
			End If
			Dim TempDs As New DataSet
			' Every buyer is listed, so a buyer with no projection in the range still gets a row
			' of blank cells.
			Qry = " Select Left(B.Buyer,25) as Buyer, B.BuyerId " & _
					" From  tblBuyerMst B " & _
					" Order By Buyer "
			strXML = g_dstmp.ExecuteQuery(Trim(Qry)).OuterXml
			TempDs = GetDataSet(strXML, "")
			For lngRow = 0 To TempDs.Tables(0).Rows.Count - 1
				HtmlStr = HtmlStr & "<TR bordercolordark=White  bordercolorlight=Gray>"
				HtmlStr = HtmlStr & "<TD Width=130 ><Font Face=verdana Color=black size=0.1cm>" & Trim(TempDs.Tables(0).Rows(lngRow).Item("Buyer")) & "</TD>"
				strBnBuyers = " BuyerId = '" & Val(TempDs.Tables(0).Rows(lngRow).Item("BuyerId")) & "'"
				For j = LBound(MyDelivery) + 1 To UBound(MyDelivery) - 1
					l_CellQty = 0
					StrCond = ""
					' The filter quotes month and year as text. The quantity is read from
					' ItemArray(2), which is OrderQty only by its position in the first query's
					' select list, so reordering those columns changes what is read here.
					l_strType = strBnBuyers & " And Mth = '" & Val(MyDelivery(j).intMonth) & "' And Yr = '" & Val(MyDelivery(j).IntYear) & "'"
					Dim _SelectDetails() As DataRow = Ds.Tables(0).Select(l_strType)
					' No match gives an empty array with UBound -1, leaving the cell at 0, which
					' prints as a non-breaking space.
					If Val(UBound(_SelectDetails)) <> -1 Then
						l_CellQty = Val(_SelectDetails(0).ItemArray(2))
					End If
					l_DelTotal = l_DelTotal + Val(l_CellQty)
					HtmlStr = HtmlStr & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(l_CellQty) = 0, "&nbsp;", Val(l_CellQty)) & "</TD>"
					ItmTotal(j) = Val(ItmTotal(j)) + Val(l_CellQty)
				Next 
				HtmlStr = HtmlStr & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(l_DelTotal) = 0, "&nbsp;", Val(l_DelTotal)) & "</TD>"
				' Resetting lets the next buyer's row total start from zero, and leaves it zero
				' for the grand total loop below.
				l_DelTotal = 0
				HtmlStr = HtmlStr & "</TR>"
			Next 
			
			
			HtmlStr = HtmlStr & "<TD Width=110 ><Font Face=verdana Color=black size=0.1cm>" & "Grand Total" & "</TD>"
			For j = LBound(MyDelivery) + 1 To UBound(MyDelivery) - 1
				' The overall total is the sum of the per-month column totals gathered in
				' ItmTotal.
				l_DelTotal = l_DelTotal + Val(ItmTotal(j))
				HtmlStr = HtmlStr & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(ItmTotal(j)) = 0, "&nbsp;", Val(ItmTotal(j))) & "</TD>"
			Next 
			HtmlStr = HtmlStr & "<TD Width=80 align = Right ><Font Face=verdana Color=black size=0.1cm>" & IIf(Val(l_DelTotal) = 0, "&nbsp;", Val(l_DelTotal)) & "</TD>"
			
			HtmlStr = HtmlStr & "</TABLE>"
			HtmlStr = HtmlStr & "</Body></Html>"
			' Any earlier report is removed before the new one is written to the same fixed path.
			If Len(Dir(Application.CommonAppDataPath & "\Report.html")) Then
				Kill(Application.CommonAppDataPath & "\Report.html")
			End If
			Dim oFs As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
			Dim oWrit As New StreamWriter(oFs)

			oWrit.Write(HtmlStr)
			oWrit.Close()
			oFs.Close()
			Dim PartyList As New frmReports
			' The saved file, not the string, is loaded into the new report window's web control.
			PartyList.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
			PartyList.Show()
		Catch ex As Exception
			' A failure in the queries, the XML conversion or the file writing ends up here and
			' shows the full exception text.
			MsgBox(ex.ToString, , "Delivery Schedule")
		End Try
	End Sub
	
	Private Sub RadActual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadActual.CheckedChanged
		
	End Sub
End Class
