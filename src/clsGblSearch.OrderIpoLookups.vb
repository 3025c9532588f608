Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.data
Imports System.data.SqlClient
Imports System.Windows.Forms
Partial Public Class clsGblSearch
    ''' <summary>
    ''' An IPO lookup limited to booked orders that have a critical header, by joining
    ''' QryBookedOrders to tblCriticalHdr on OrderNo. It sets up 30 grid columns, builds the query
    ''' from optional filters, shows frmHelp and copies the first row of HelpDT into an IPONO. Ret
    ''' is assigned last, so it is True only when every field was copied. A failure partway shows a
    ''' message box and leaves Ret False.
    ''' </summary>
    Public Function CriticalIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False) As IPONO
        StrColName = New Object(29) {}
        StrColCap = New Object(29) {}
        StrColWidth = New Object(29) {}
        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "CriticalId"
        StrColName(4) = "Style"
        StrColName(5) = "ShipDt"
        StrColName(6) = "ArtNo"
        StrColName(7) = "Garment"
        StrColName(8) = "Season"
        StrColName(9) = "Qty"
        StrColName(10) = "Buyer"
        StrColName(11) = "Company"
        StrColName(12) = "GarmentID"
        StrColName(13) = "SeasonID"
        StrColName(14) = "CompanyID"
        StrColName(15) = "BuyerID"
        StrColName(16) = "Country"
        StrColName(17) = "CountryID"
        StrColName(18) = "OrderDT"
        StrColName(19) = "WdQty"
        StrColName(20) = "FabSpec"
        StrColName(21) = "TrimSpec"
        StrColName(22) = "GarmentType"
        StrColName(23) = "FabLockDt"
        StrColName(24) = "TrimLockDt"
        StrColName(25) = "IpoDt"
        StrColName(26) = "PropSpec"
        StrColName(27) = "Exchange"
        StrColName(28) = "Curr"
        StrColName(29) = "CostNo"

        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNo"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "CriticalNo"
        StrColCap(4) = "Style"
        StrColCap(5) = "ShipDt"
        StrColCap(6) = "Article. No"
        StrColCap(7) = "Garment"
        StrColCap(8) = "Season"
        StrColCap(9) = "Qty"
        StrColCap(10) = "Buyer"
        StrColCap(11) = "Company"
        StrColCap(12) = "GarmentID"
        StrColCap(13) = "SeasonID"
        StrColCap(14) = "CompanyID"
        StrColCap(15) = "BuyerID"
        StrColCap(16) = "Country"
        StrColCap(17) = "CountryID"
        StrColCap(18) = "OrderDt"
        StrColCap(19) = "WoQty"
        StrColCap(20) = "FabSpec"
        StrColCap(21) = "TrimSpec"
        StrColCap(22) = "GarmentType"
        StrColCap(23) = "FabLockDt"
        StrColCap(24) = "TrimLockDt"
        StrColCap(25) = "IpoDt"
        StrColCap(26) = "PropSpec"
        StrColCap(27) = "Exchange"
        StrColCap(28) = "Curr"
        StrColCap(29) = "CostNo"
        ' Only Ipono through Qty, plus Buyer and Company when not hidden, get a width. The rest
        ' are zero-width but are still read back into the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 60
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        ' The condition is lower-cased before searching, so any letter case hides the column. For
        ' example, StrCond " And Q.BuyerId = 12" contains "buyerid", so Buyer gets width 0;
        ' otherwise it gets 100. Any substring match counts.
        If VB.InStr(LCase(StrCond), "buyerid") > 0 Then StrColWidth(10) = 0 Else StrColWidth(10) = 100
        If VB.InStr(LCase(StrCond), "companyid") > 0 Then StrColWidth(11) = 0 Else StrColWidth(11) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0
        StrColWidth(27) = 0
        StrColWidth(28) = 0
        StrColWidth(29) = 0
        ' Dates are converted with style 103, giving dd/mm/yyyy text in varchar(10). So ShipDt,
        ' FabLockDt, TrimLockDt and IpoDt reach the result as strings in that form. "Where 1 = 1"
        ' lets every optional filter below start with " And".
        HelpQry = " Select Q.Orderid,Q.Ipono,Q.Orderno,H.CriticalId,Q.Style, " & _
                  "Convert(varchar(10),Q.ShipDt,103)as ShipDt,Q.ArtNo,Q.Garment, " & _
                  " Q.Season,Q.Qty, Q.Buyer, Q.Company,Q.GarmentId,Q.SeasonID, " & _
                  " Q.CompanyId,Q.BuyerId,Q.Country,Q.CountryID, " & _
                  "  Q.OrderDt,Q.Wdqty, " & _
                  " Q.FabSpec,Q.TrimSpec, Q.GarmentType, " & _
                  " Convert(varchar(10),Q.FabLockDt,103)as FabLockDt, " & _
                  "Convert(varchar(10),Q.TrimLockDt,103)as TrimLockDt, " & _
                  "Convert(varchar(10),Q.IpoDt,103) as IpoDt, " & _
                  " Q.PropSpec,Q.Exchange,Q.Curr,Q.CostNo " & _
                  " From QryBookedOrders as Q,tblCriticalHdr as H   Where 1 = 1 and Q.OrderNo = H.OrderNo "
        If blnChkBuyerLog Then
            ' strBuyerIds is pasted in unchanged after "in", so it must already be a parenthesised
            ' list such as "(3,7)". The user filter is added only when both blnChkBuyerLog and the
            ' user's blnBuyerlog flag are set.
            HelpQry &= " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then
                HelpQry &= " And UserId =" & Val(gblUserDet.intUserId)
            End If
        End If
        ' A True flag excludes cancelled orders, and the next line does the same for closed ones.
        ' False applies no filter on that column.
        If blnWithCancel Then HelpQry &= " And Cancelled ='N'"
        If blnWithClose Then HelpQry &= " And Closed ='N'"
        ' The caller's StrCond is wrapped as " And (1 = 1 " & StrCond & ")", so it must start with
        ' a connective. For example, " And Q.CompanyId=2" becomes " And (1 = 1  And
        ' Q.CompanyId=2)". An Or inside stays within the brackets and cannot widen the filters
        ' above.
        If Len(StrCond) > 0 Then HelpQry &= " And (1 = 1 " & StrCond & ")"

        ' Results are sorted by Ipono descending, so caller filters must not add their own Order
        ' by.
        HelpQry &= " Order by Ipono Desc"

        Dim objhelp As New frmHelp
        ' lblLog is shown whenever buyer filtering is on. Its text changes only when the
        ' user-level filter also applies.
        If blnChkBuyerLog Then
            objhelp.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then objhelp.lblLog.Text = "Buyer+User Loged Help"
        Else
            objhelp.lblLog.Visible = False
        End If

        ' Column index 1 (Ipono) is passed to the form, and the dialog opens only if
        ' PopulateControls returns True.
        If objhelp.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True) Then objhelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Most fields are copied without Val or Trim, so they take the values exactly as
                ' the query returns them. Only ExRate and CostNo pass through Val, and Curr
                ' through Trim.
                CriticalIPOHelp.Orderid = HelpDT.Rows(0)("Orderid")
                CriticalIPOHelp.Ipono = HelpDT.Rows(0)("Ipono")
                CriticalIPOHelp.OrderNo = HelpDT.Rows(0)("Orderno")
                CriticalIPOHelp.Style = HelpDT.Rows(0)("Style")
                CriticalIPOHelp.Article = HelpDT.Rows(0)("Artno")
                CriticalIPOHelp.Garment = HelpDT.Rows(0)("Garment")
                CriticalIPOHelp.Season = HelpDT.Rows(0)("Season")
                CriticalIPOHelp.Qty = HelpDT.Rows(0)("Qty")
                CriticalIPOHelp.Buyer = HelpDT.Rows(0)("Buyer")
                CriticalIPOHelp.Company = HelpDT.Rows(0)("Company")
                CriticalIPOHelp.GarmentId = HelpDT.Rows(0)("GarmentID")
                CriticalIPOHelp.SeasonID = HelpDT.Rows(0)("SeasonID")
                CriticalIPOHelp.CompanyID = HelpDT.Rows(0)("CompanyID")
                CriticalIPOHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                CriticalIPOHelp.country = HelpDT.Rows(0)("Country")
                CriticalIPOHelp.CountryID = HelpDT.Rows(0)("CountryID")
                CriticalIPOHelp.OrderDt = HelpDT.Rows(0)("OrderDt")
                CriticalIPOHelp.WoQty = HelpDT.Rows(0)("Wdqty")
                CriticalIPOHelp.FabSpec = HelpDT.Rows(0)("FabSpec")
                CriticalIPOHelp.TrimSpec = HelpDT.Rows(0)("TrimSpec")
                CriticalIPOHelp.GarmentType = HelpDT.Rows(0)("GarmentType")
                CriticalIPOHelp.FLockDt = HelpDT.Rows(0)("FabLockDt")
                CriticalIPOHelp.TLockDt = HelpDT.Rows(0)("TrimLockDt")
                CriticalIPOHelp.IPODt = HelpDT.Rows(0)("IpoDt")
                CriticalIPOHelp.ShipDt = HelpDT.Rows(0)("ShipDt")
                CriticalIPOHelp.PropSpec = HelpDT.Rows(0)("PropSpec")
                CriticalIPOHelp.ExRate = Val(HelpDT.Rows(0)("exchange"))
                CriticalIPOHelp.Curr = Trim(HelpDT.Rows(0)("Curr"))
                CriticalIPOHelp.CostNo = Val(HelpDT.Rows(0)("Costno"))
                CriticalIPOHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Follows the same flow as CriticalIPOHelp but over QryBookedOrders alone, so every booked
    ''' order matching the filters is listed, not just those with a critical header. It adds model,
    ''' division, sample type, buyer group, user and sample columns. lngColIndex (default 1, Ipono)
    ''' sets the column index handed to the form.
    ''' </summary>
    Public Function IPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", _
    Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False, Optional ByVal lngColIndex As Integer = 1) As IPONO
        StrColName = New Object(38) {}
        StrColCap = New Object(38) {}
        StrColWidth = New Object(38) {}
        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "StyleNo"
        StrColName(4) = "ShipDt"
        StrColName(5) = "ArtNo"
        StrColName(6) = "Garment"
        StrColName(7) = "Season"
        StrColName(8) = "Qty"
        StrColName(9) = "Buyer"
        StrColName(10) = "Company"
        StrColName(11) = "GarmentID"
        StrColName(12) = "SeasonID"
        StrColName(13) = "CompanyID"
        StrColName(14) = "BuyerID"
        StrColName(15) = "Country"
        StrColName(16) = "CountryID"
        StrColName(17) = "OrderDT"
        StrColName(18) = "WdQty"
        StrColName(19) = "FabSpec"
        StrColName(20) = "TrimSpec"
        StrColName(21) = "GarmentType"
        StrColName(22) = "FabLockDt"
        StrColName(23) = "TrimLockDt"
        StrColName(24) = "IpoDt"
        StrColName(25) = "PropSpec"
        StrColName(26) = "Exchange"
        StrColName(27) = "Curr"
        StrColName(28) = "CostNo"
        StrColName(29) = "ModelNo"
        StrColName(30) = "Division_ID"
        StrColName(31) = "Division"
        StrColName(32) = "SampleTypeId"
        StrColName(33) = "SampleType"
        StrColName(34) = "BuyerGroupId"
        StrColName(35) = "BuyerGroup"
        StrColName(36) = "Userid"
        StrColName(37) = "UserName"
        StrColName(38) = "Sample"


        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNo"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Style"
        StrColCap(4) = "ShipDt"
        StrColCap(5) = "Article. No"
        StrColCap(6) = "Garment"
        StrColCap(7) = "Season"
        StrColCap(8) = "Qty"
        StrColCap(9) = "Buyer"
        StrColCap(10) = "Company"
        StrColCap(11) = "GarmentID"
        StrColCap(12) = "SeasonID"
        StrColCap(13) = "CompanyID"
        StrColCap(14) = "BuyerID"
        StrColCap(15) = "Country"
        StrColCap(16) = "CountryID"
        StrColCap(17) = "OrderDt"
        StrColCap(18) = "WoQty"
        StrColCap(19) = "FabSpec"
        StrColCap(20) = "TrimSpec"
        StrColCap(21) = "GarmentType"
        StrColCap(22) = "FabLockDt"
        StrColCap(23) = "TrimLockDt"
        StrColCap(24) = "IpoDt"
        StrColCap(25) = "PropSpec"
        StrColCap(26) = "Exchange"
        StrColCap(27) = "Curr"
        StrColCap(28) = "CostNo"
        StrColCap(29) = "ModelNo"
        StrColCap(30) = "Division_ID"
        StrColCap(31) = "Division"
        StrColCap(32) = "SampleTypeId"
        StrColCap(33) = "SampleType"
        StrColCap(34) = "BuyerGroupId"
        StrColCap(35) = "BuyerGroup"
        StrColCap(36) = "Userid"
        StrColCap(37) = "UserName"
        StrColCap(38) = "Sample"

        ' The visible columns are Ipono through Qty, Buyer and Company when not hidden, and
        ' ModelNo at width 50.
        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 100
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        ' This is the same substring test as in CriticalIPOHelp. Buyer and Company sit one
        ' position earlier here (9 and 10) because there is no CriticalId column.
        If VB.InStr(LCase(StrCond), "buyerid") > 0 Then StrColWidth(9) = 0 Else StrColWidth(9) = 100
        If VB.InStr(LCase(StrCond), "companyid") > 0 Then StrColWidth(10) = 0 Else StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0
        StrColWidth(27) = 0
        StrColWidth(28) = 0
        StrColWidth(29) = 50
        StrColWidth(30) = 0
        StrColWidth(31) = 0
        StrColWidth(32) = 0
        StrColWidth(33) = 0
        StrColWidth(34) = 0
        StrColWidth(35) = 0
        StrColWidth(36) = 0
        StrColWidth(37) = 0
        StrColWidth(38) = 0
        ' Style is selected as StyleNo, so StrColName(3) uses that name while the caption shows
        ' "Style".
        HelpQry = " Select Orderid,Ipono,Orderno,StyleNo,Convert(varchar(10),ShipDt,103)as ShipDt,ArtNo,Garment, " & _
                  " Season,Qty,Buyer,Company,GarmentId,SeasonID, " & _
                  " CompanyId,BuyerId,Country,CountryID, " & _
                  " OrderDt,Wdqty, " & _
                  " FabSpec,TrimSpec, GarmentType, " & _
                  " Convert(varchar(10),FabLockDt,103)as FabLockDt, " & _
                  "Convert(varchar(10),TrimLockDt,103)as TrimLockDt, " & _
                  "Convert(varchar(10),IpoDt,103) as IpoDt, " & _
                  " PropSpec,Exchange,Curr,CostNo,ModelNo," & _
                          "Division_ID,Division ,SampleTypeId,SampleType ,BuyerGroupId,BuyerGroup ,Userid ,UserName ,Sample From QryBookedOrders " & _
                  " Where 1 = 1 "
        ' The buyer, user, cancel, close and caller filters are built exactly as in
        ' CriticalIPOHelp. Column names are unqualified because only one source is queried.
        If blnChkBuyerLog Then
            HelpQry &= " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then
                HelpQry &= " And UserId =" & Val(gblUserDet.intUserId)
            End If
        End If
        If blnWithCancel Then HelpQry &= " And Cancelled ='N'"
        If blnWithClose Then HelpQry &= " And Closed ='N'"
        If Len(StrCond) > 0 Then HelpQry &= " And (1 = 1 " & StrCond & ")"

        HelpQry &= " Order by Ipono Desc"

        Dim objhelp As New frmHelp
        If blnChkBuyerLog Then
            objhelp.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then objhelp.lblLog.Text = "Buyer+User Loged Help"
        Else
            objhelp.lblLog.Visible = False
        End If

        If objhelp.PopulateControls(lngColIndex, "IPO Selection", 1, Trim(StrDeftext), True) Then objhelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                IPOHelp.Orderid = HelpDT.Rows(0)("Orderid")
                IPOHelp.Ipono = HelpDT.Rows(0)("Ipono")
                IPOHelp.OrderNo = HelpDT.Rows(0)("Orderno")
                ' Style is read by position 3, which is StyleNo in the Select list, so moving that
                ' column would change this value.
                IPOHelp.Style = HelpDT.Rows(0)(3)
                IPOHelp.Article = HelpDT.Rows(0)("Artno")
                IPOHelp.Garment = HelpDT.Rows(0)("Garment")
                IPOHelp.Season = HelpDT.Rows(0)("Season")
                ' SeasonId passes through Val here, whereas CriticalIPOHelp copies it unchanged.
                IPOHelp.SeasonID = Val(HelpDT.Rows(0)("SeasonId"))
                IPOHelp.Qty = HelpDT.Rows(0)("Qty")
                IPOHelp.Buyer = HelpDT.Rows(0)("Buyer")
                IPOHelp.Company = HelpDT.Rows(0)("Company")
                IPOHelp.GarmentId = HelpDT.Rows(0)("GarmentID")
                IPOHelp.CompanyID = HelpDT.Rows(0)("CompanyID")
                IPOHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                IPOHelp.country = HelpDT.Rows(0)("Country")
                IPOHelp.CountryID = HelpDT.Rows(0)("CountryID")
                IPOHelp.OrderDt = HelpDT.Rows(0)("OrderDt")
                IPOHelp.WoQty = HelpDT.Rows(0)("Wdqty")
                IPOHelp.FabSpec = HelpDT.Rows(0)("FabSpec")
                IPOHelp.TrimSpec = HelpDT.Rows(0)("TrimSpec")
                IPOHelp.GarmentType = HelpDT.Rows(0)("GarmentType")
                IPOHelp.FLockDt = HelpDT.Rows(0)("FabLockDt")
                IPOHelp.TLockDt = HelpDT.Rows(0)("TrimLockDt")
                IPOHelp.IPODt = HelpDT.Rows(0)("IpoDt")
                IPOHelp.ShipDt = HelpDT.Rows(0)("ShipDt")
                IPOHelp.PropSpec = HelpDT.Rows(0)("PropSpec")
                IPOHelp.ExRate = Val(HelpDT.Rows(0)("exchange"))
                IPOHelp.Curr = Trim(HelpDT.Rows(0)("Curr"))
                IPOHelp.CostNo = Val(HelpDT.Rows(0)("Costno"))
                ' The added fields use Val for ids and Trim for text.
                IPOHelp.ModelNo = Trim(HelpDT.Rows(0)("ModelNo"))
                IPOHelp.DivisionId = Val(HelpDT.Rows(0)("Division_ID"))
                IPOHelp.Division = Trim(HelpDT.Rows(0)("Division"))
                IPOHelp.sampleId = Val(HelpDT.Rows(0)("SampleTypeId"))
                IPOHelp.sampletype = Trim(HelpDT.Rows(0)("SampleType"))
                IPOHelp.UserId = Val(HelpDT.Rows(0)("UserId"))
                IPOHelp.UserName = Trim(HelpDT.Rows(0)("UserName"))
                IPOHelp.BuyerGrp = Trim(HelpDT.Rows(0)("BuyerGroup"))
                IPOHelp.BuyerGrpId = Val(HelpDT.Rows(0)("BuyerGroupId"))
                IPOHelp.Sample = Trim(HelpDT.Rows(0)("Sample"))
                ' Ret is set only after every field above has been copied, so an exception partway
                ' leaves it False.
                IPOHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
