#Region "Imports"
Imports System.Data.OleDb
Imports ADODB
#End Region
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Lists booked orders from QryBookedOrders for fabric receipt and returns the chosen row as an
    ''' IPONO value. blnChkBuyerLog limits the list to the logged-in user's buyers, and also to that
    ''' user when buyer logging is on. blnWithCancel and blnWithClose keep only rows whose Cancelled
    ''' or Closed flag is 'N'. lngColIndex goes straight to PopulateControls as its first argument.
    ''' </summary>
    Public Function IPOHelpForFabReceipt(Optional ByVal StrDeftext As String = "",
    Optional ByVal StrCond As String = "",
    Optional ByVal blnChkBuyerLog As Boolean = False,
    Optional ByVal blnWithCancel As Boolean = False,
    Optional ByVal blnWithClose As Boolean = False, Optional ByVal lngColIndex As Integer = 1) As Target.clsGblSearch.IPONO
        ' ReDim gives each shared array 39 slots, indexes 0 to 38, one per column of the SELECT
        ' below. Adding a column needs the bound raised and an entry at the same index in all
        ' three arrays.
        ReDim StrColName(38), StrColCap(38), StrColWidth(38)
        StrColName(0) = "Orderid"
        StrColName(1) = "StyleNo"
        StrColName(2) = "Ipono"
        StrColName(3) = "Orderno"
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
        StrColCap(1) = "Style"
        StrColCap(2) = "IpoNo"
        StrColCap(3) = "Orderno"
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
        ' Orderid gets width 0, so the key travels in the row without being shown. After Qty, only
        ' Buyer, Company and ModelNo can get a width, and Buyer and Company depend on StrCond.
        StrColWidth(0) = 0
        StrColWidth(1) = 120
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 100
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 80

        Dim ObjIpo As Target.clsGblSearch.IPONO

        ' When StrCond already names a buyer or company ID, checked in lower case, the matching
        ' name column is hidden. For example, " And BuyerId=4" sets width 9 to 0.
        If InStr(LCase(StrCond), "buyerid") > 0 Then
            StrColWidth(9) = 0
        Else
            StrColWidth(9) = 100
        End If

        If InStr(LCase(StrCond), "companyid") > 0 Then
            StrColWidth(10) = 0
        Else
            StrColWidth(10) = 100
        End If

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

        ' The WHERE starts with "1 = 1" so that StrCond and each later filter can be appended as "
        ' And ..." without checking whether a condition came before. The ship, lock and IPO dates
        ' use style 103 to become dd/mm/yyyy text.
        HelpQry = " Select Orderid,StyleNo,Ipono,Orderno,Convert(varchar(10),ShipDt,103)as ShipDt,ArtNo,Garment, " & _
                  " Season,Qty,Buyer,Company,GarmentId,SeasonID, " & _
                  " CompanyId,BuyerId,Country,CountryID, " & _
                  " OrderDt,Wdqty, " & _
                  " FabSpec,TrimSpec, GarmentType, " & _
                  " Convert(varchar(10),FabLockDt,103)as FabLockDt, Convert(varchar(10),TrimLockDt,103)as TrimLockDt, Convert(varchar(10),IpoDt,103) as IpoDt, " & _
                  " PropSpec,Exchange,Curr,CostNo,ModelNo,Division_ID,Division ,SampleTypeId,SampleType ,BuyerGroupId,BuyerGroup ,Userid ,UserName ,Sample" & _
                  " From QryBookedOrders " & _
                  " Where 1 = 1 " & StrCond

        If blnChkBuyerLog Then
            ' strBuyerIds is pasted directly after "in", so it must already carry its own
            ' parentheses. For "(3,7)" the clause reads " And BuyerId in (3,7)".
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then
                ' The user filter is nested inside the buyer check, so blnBuyerlog has no effect
                ' on the query when blnChkBuyerLog is False.
                HelpQry = HelpQry & " And UserId =" & Val(gblUserDet.intUserId)
            End If
        End If

        If blnWithCancel Then
            HelpQry = HelpQry & " And Cancelled ='N'"
        End If
        If blnWithClose Then
            HelpQry = HelpQry & " And Closed ='N'"
        End If
        ' ORDER BY is added last because every filter above must come before it in the SQL text.
        HelpQry = HelpQry & " Order by Ipono Desc"

        Dim pfrmHelp As New frmHelp()

        ' lblLog is shown whenever the buyer filter is on, but its text changes only when
        ' user-level logging also applies. Otherwise it keeps the text the form already had.
        If blnChkBuyerLog Then
            pfrmHelp.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then
                pfrmHelp.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            pfrmHelp.lblLog.Visible = False
        End If

        Dim ObjDR As DataRow
        If pfrmHelp.PopulateControls(lngColIndex, "IPO Selection", 1, Trim(StrDeftext), True) = True Then
            pfrmHelp.ShowDialog()
        End If
        ' The form is disposed before the result is read. The read below uses only the shared
        ' HelpDT table, not the form.
        pfrmHelp.Dispose()
        Try
            ' CInt, CDbl and CStr raise an exception on a null or non-numeric cell and send
            ' control to the Catch. The Val-wrapped reads return 0 instead: Val("") is 0, while
            ' CInt("") throws.
            If HelpDT.Rows.Count <> 0 Then
                ObjDR = HelpDT.Rows(0)
                ObjIpo.Orderid = CInt(ObjDR("Orderid"))
                ObjIpo.Ipono = CInt(ObjDR("Ipono"))
                ObjIpo.OrderNo = CStr(ObjDR("Orderno"))
                ObjIpo.Style = CStr(ObjDR("StyleNo"))
                ObjIpo.Article = CStr(ObjDR("Artno"))
                ObjIpo.Garment = CStr(ObjDR("Garment"))
                ObjIpo.Season = CStr(ObjDR("Season"))
                ObjIpo.SeasonID = CInt(Val(ObjDR("SeasonId")))
                ObjIpo.Qty = CDbl(ObjDR("Qty"))
                ObjIpo.Buyer = CStr(ObjDR("Buyer"))
                ObjIpo.Company = CStr(ObjDR("Company"))
                ObjIpo.GarmentId = CInt(ObjDR("GarmentID"))
                ObjIpo.CompanyID = CInt(ObjDR("CompanyID"))
                ObjIpo.BuyerID = CInt(ObjDR("BuyerID"))
                ObjIpo.Country = CStr(ObjDR("Country"))
                ObjIpo.CountryID = CInt(ObjDR("CountryID"))
                ' OrderDt was not converted in the query, so CStr renders whatever type the column
                ' holds rather than the dd/mm/yyyy text the other dates use.
                ObjIpo.OrderDt = CStr(ObjDR("OrderDt"))
                ObjIpo.WoQty = CDbl(ObjDR("Wdqty"))
                ObjIpo.FabSpec = CStr(ObjDR("FabSpec"))
                ObjIpo.TrimSpec = CStr(ObjDR("TrimSpec"))
                ObjIpo.GarmentType = CStr(ObjDR("GarmentType"))

                ObjIpo.FLockDt = CStr(ObjDR("FabLockDt"))
                ObjIpo.TLockDt = CStr(ObjDR("TrimLockDt"))
                ObjIpo.IPODt = CStr(ObjDR("IpoDt"))
                ObjIpo.ShipDt = CStr(ObjDR("ShipDt"))

                ObjIpo.PropSpec = CStr(ObjDR("PropSpec"))
                ObjIpo.ExRate = Val(ObjDR("exchange"))
                ObjIpo.Curr = Trim(CStr(ObjDR("Curr")))
                ObjIpo.CostNo = Val(ObjDR("Costno"))
                ObjIpo.ModelNo = Trim(CStr(ObjDR("ModelNo")))
                ObjIpo.DivisionId = CLng(Val(ObjDR("Division_ID")))
                ObjIpo.Division = Trim(CStr(ObjDR("Division")))
                ObjIpo.sampleId = CLng(Val(ObjDR("SampleTypeId")))
                ObjIpo.sampletype = Trim(CStr(ObjDR("SampleType")))
                ObjIpo.UserId = CLng(Val(ObjDR("UserId")))
                ObjIpo.UserName = Trim(CStr(ObjDR("UserName")))
                ObjIpo.BuyerGrp = Trim(CStr(ObjDR("BuyerGroup")))
                ObjIpo.BuyerGrpId = CLng(Val(ObjDR("BuyerGroupId")))
                ObjIpo.Sample = Trim(CStr(ObjDR("Sample")))

                ' Ret becomes True only after every conversion above has succeeded. If one fails,
                ' the fields set so far are still returned, but Ret keeps its default.
                ObjIpo.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return ObjIpo
    End Function

    ''' <summary>
    ''' Works like IPOHelpForFabReceipt but offers only booked orders that have rows in tblWoDtl. It
    ''' uses 30 columns and leaves out the division, sample, buyer-group and user fields. The inner
    ''' join can give one row per work-order line, and DISTINCT folds those back to one per order.
    ''' </summary>
    Public Function IPOHelpForLcRequest(Optional ByVal StrDeftext As String = "",
    Optional ByVal StrCond As String = "",
    Optional ByVal blnChkBuyerLog As Boolean = False,
    Optional ByVal blnWithCancel As Boolean = False,
    Optional ByVal blnWithClose As Boolean = False, Optional ByVal lngColIndex As Integer = 1) As Target.clsGblSearch.IPONO
        ' Indexes 0 to 29 are filled, one per selected column. Ipono comes before StyleNo here,
        ' the reverse of the receipt lookup's order.
        ReDim StrColName(33), StrColCap(33), StrColWidth(33)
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
        ' Orderid is hidden. Ipono, Orderno and Style lead the visible columns, and ModelNo at
        ' index 29 is the last one shown.
        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 100
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 80

        Dim ObjIpo As Target.clsGblSearch.IPONO

        If InStr(LCase(StrCond), "buyerid") > 0 Then
            StrColWidth(9) = 0
        Else
            StrColWidth(9) = 100
        End If

        If InStr(LCase(StrCond), "companyid") > 0 Then
            StrColWidth(10) = 0
        Else
            StrColWidth(10) = 100
        End If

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
        ' Orderid and Qty are prefixed with QryBookedOrders because the join brings in tblWoDtl,
        ' which also has an OrderId column. Any column named in StrCond that exists in both
        ' sources needs the same prefix. With DISTINCT, SQL Server requires the ORDER BY column to
        ' appear in the select list, which Ipono does.
        HelpQry = " Select distinct QryBookedOrders.Orderid,Ipono,Orderno,StyleNo,Convert(varchar(10),ShipDt,103)as ShipDt,ArtNo,Garment, " & _
                  " Season,QryBookedOrders.Qty,Buyer,Company,GarmentId,SeasonID, " & _
                  " CompanyId,BuyerId,Country,CountryID, " & _
                  " OrderDt,Wdqty, " & _
                  " FabSpec,TrimSpec, GarmentType, " & _
                  " Convert(varchar(10),FabLockDt,103)as FabLockDt, Convert(varchar(10),TrimLockDt,103)as TrimLockDt, Convert(varchar(10),IpoDt,103) as IpoDt, " & _
                  " PropSpec,Exchange,Curr,CostNo,ModelNo " & _
                  " From QryBookedOrders inner join tblWoDtl on QryBookedOrders.OrderId = tblWoDtl.OrderId " & _
                  " Where 1 = 1 " & StrCond

        ' The buyer and user filters behave as in IPOHelpForFabReceipt, so strBuyerIds must again
        ' include its own parentheses.
        If blnChkBuyerLog Then
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then
                HelpQry = HelpQry & " And UserId =" & Val(gblUserDet.intUserId)
            End If
        End If

        If blnWithCancel Then
            HelpQry = HelpQry & " And Cancelled ='N'"
        End If
        If blnWithClose Then
            HelpQry = HelpQry & " And Closed ='N'"
        End If
        HelpQry = HelpQry & " Order by Ipono Desc"

        Dim pfrmHelp As New frmHelp()

        If blnChkBuyerLog Then
            pfrmHelp.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then
                pfrmHelp.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            pfrmHelp.lblLog.Visible = False
        End If

        Dim ObjDR As DataRow
        ' lngColIndex, default 1, is the first argument to PopulateControls. The dialog appears
        ' only when that call returns True.
        If pfrmHelp.PopulateControls(lngColIndex, "IPO Selection", 1, Trim(StrDeftext), True) = True Then
            pfrmHelp.ShowDialog()
        End If
        ' Nothing below touches the form again. The selection is taken from the shared HelpDT.
        pfrmHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ObjDR = HelpDT.Rows(0)
                ObjIpo.Orderid = CInt(ObjDR("Orderid"))
                ObjIpo.Ipono = CInt(ObjDR("Ipono"))
                ObjIpo.OrderNo = CStr(ObjDR("Orderno"))
                ' Style is read by position, not by name. Index 3 is StyleNo in this query's
                ' SELECT, so moving that column changes which value lands in Style.
                ObjIpo.Style = CStr(ObjDR(3))
                ObjIpo.Article = CStr(ObjDR("Artno"))
                ObjIpo.Garment = CStr(ObjDR("Garment"))
                ObjIpo.Season = CStr(ObjDR("Season"))
                ObjIpo.SeasonID = CInt(Val(ObjDR("SeasonId")))
                ObjIpo.Qty = CDbl(ObjDR("Qty"))
                ObjIpo.Buyer = CStr(ObjDR("Buyer"))
                ObjIpo.Company = CStr(ObjDR("Company"))
                ObjIpo.GarmentId = CInt(ObjDR("GarmentID"))
                ObjIpo.CompanyID = CInt(ObjDR("CompanyID"))
                ObjIpo.BuyerID = CInt(ObjDR("BuyerID"))
                ObjIpo.Country = CStr(ObjDR("Country"))
                ObjIpo.CountryID = CInt(ObjDR("CountryID"))
                ObjIpo.OrderDt = CStr(ObjDR("OrderDt"))
                ObjIpo.WoQty = CDbl(ObjDR("Wdqty"))
                ObjIpo.FabSpec = CStr(ObjDR("FabSpec"))
                ObjIpo.TrimSpec = CStr(ObjDR("TrimSpec"))
                ObjIpo.GarmentType = CStr(ObjDR("GarmentType"))

                ObjIpo.FLockDt = CStr(ObjDR("FabLockDt"))
                ObjIpo.TLockDt = CStr(ObjDR("TrimLockDt"))
                ObjIpo.IPODt = CStr(ObjDR("IpoDt"))
                ObjIpo.ShipDt = CStr(ObjDR("ShipDt"))

                ObjIpo.PropSpec = CStr(ObjDR("PropSpec"))
                ObjIpo.ExRate = Val(ObjDR("exchange"))
                ObjIpo.Curr = Trim(CStr(ObjDR("Curr")))
                ObjIpo.CostNo = Val(ObjDR("Costno"))
                ObjIpo.ModelNo = Trim(CStr(ObjDR("ModelNo")))
                ' As in the receipt lookup, Ret is set only after all conversions succeed. The
                ' division, sample, user and buyer-group members are never filled here and keep
                ' their defaults.
                ObjIpo.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return ObjIpo
    End Function

End Class
