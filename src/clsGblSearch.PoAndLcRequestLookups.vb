' Option Strict Off lets DataRow values, which come back as Object, be assigned straight to typed
' fields with runtime conversion, and the lookups below rely on that. Each lookup follows the same
' sequence: fill the shared StrColName, StrColCap and StrColWidth arrays, build the HelpQry text,
' create a help form and call PopulateControls, show the dialog if that call returns True, then
' read the chosen row or rows from HelpDT into a typed result. The arrays and HelpQry are shared
' state, so they must be set before PopulateControls is called, and each call overwrites what the
' previous lookup left.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Partial Public Class clsGblSearch

#Region " Fabric PO No Help"
    ''' <summary>
    ''' Lets the user pick one fabric purchase order from the caller-named table or view, filtered
    ''' by StrCond. It returns the ids and names of the first row in HelpDT. Ret stays unset when
    ''' HelpDT is empty.
    ''' </summary>
    Public Function FabricPoNoHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType
        ' The three arrays are parallel: index i gives the column name, the caption and the width
        ' of the same grid column, so all three must keep the same length and order.
        StrColName = New Object(9) {}
        StrColCap = New Object(9) {}
        StrColWidth = New Object(9) {}

        StrColName(0) = "FinFabricPoId"
        StrColName(1) = "FinFabricPoNo"
        StrColName(2) = "CompanyId"
        StrColName(3) = "Company"
        StrColName(4) = "BuyerID"
        StrColName(5) = "Buyer"
        StrColName(6) = "IpoNo"
        StrColName(7) = "Style"
        StrColName(8) = "VendorId"
        StrColName(9) = "Supplier"

        StrColCap(0) = "FinFabricPoId"
        StrColCap(1) = "FinFabricPoNo"
        StrColCap(2) = "CompanyId"
        StrColCap(3) = "Company"
        StrColCap(4) = "BuyerID"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "IpoNo"
        StrColCap(7) = "Style"
        StrColCap(8) = "VendorId"
        StrColCap(9) = "Supplier"

        ' The id columns (FinFabricPoId, CompanyId, BuyerID, VendorId) get width 0. They stay in
        ' the selected row so they can be copied into the result below, but take no space beside
        ' the readable columns.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 100

        ' Where 1=1 lets StrCond be empty or start with " And ...". Distinct drops repeated rows,
        ' and the order puts the highest FinFabricPoId first.
        HelpQry = " Select Distinct FinFabricPoId,FinFabricPoNo,CompanyId,Company,BuyerID,Buyer,IpoNo,Style,VendorId,Supplier " & _
                  " from  " & StrTblName & " Where 1=1  " & _
                  StrCond & _
                  " Order by FinFabricPoId Desc "

        Dim FrmObj As New frmHelp

        ' The dialog opens only when PopulateControls returns True. The trimmed DefText and column
        ' 0 are passed in, presumably as the initial search text and search column.
        If FrmObj.PopulateControls(0, "Fabric PoNo Help", 1, Trim(DefText), True) = True Then FrmObj.ShowDialog()

        Try
            ' Only row 0 is read, so this lookup returns a single selection even if HelpDT holds
            ' more rows.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before the fields are copied. A conversion error on a later field
                ' therefore still returns Ret True, with the remaining fields left at their
                ' defaults.
                FabricPoNoHelp.Ret = True
                FabricPoNoHelp.FinFabricPoId = Val(HelpDT.Rows(0)("FinFabricPoId"))
                FabricPoNoHelp.FinFabricPoNo = Val(HelpDT.Rows(0)("FinFabricPoNo"))
                FabricPoNoHelp.CompanyId = Val(HelpDT.Rows(0)("CompanyId"))
                FabricPoNoHelp.Company = Trim(HelpDT.Rows(0)("Company"))
                FabricPoNoHelp.BuyerId = Val(HelpDT.Rows(0)("BuyerID"))
                FabricPoNoHelp.Buyer = Trim(HelpDT.Rows(0)("Buyer"))
                FabricPoNoHelp.IpoNo = Val(HelpDT.Rows(0)("IpoNo"))
                FabricPoNoHelp.Style = Trim(HelpDT.Rows(0)("Style"))
                FabricPoNoHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
                FabricPoNoHelp.Supplier = Trim(HelpDT.Rows(0)("Supplier"))
            End If
        Catch ex As System.Exception
            ' Any conversion error is shown in full to the user and swallowed, so callers must
            ' check Ret and the fields rather than expect an exception.
            MsgBox(ex.ToString)
        End Try

    End Function
#End Region

#Region " IPONO Help"
   
    ''' <summary>
    ''' A two-column variant of the same flow. It lists distinct IpoNo and Style pairs from
    ''' StrTblName, newest IpoNo first, and returns the first selected pair in IPONoType with Ret
    ''' True.
    ''' </summary>
    Public Function IPONOHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType

        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}

        StrColName(0) = "IpoNo"
        StrColName(1) = "Style"

        StrColCap(0) = "IpoNo"
        StrColCap(1) = "Style"

        StrColWidth(0) = 100
        StrColWidth(1) = 420


        ' StrCond is pasted after Where 1=1 unchanged, so it must supply its own leading " And ".
        HelpQry = " Select Distinct IpoNo,Style  from " & StrTblName & " Where 1=1  " & _
                  StrCond & _
                  " Order by IpoNo Desc "

        Dim FrmObj As New frmHelp

        If FrmObj.PopulateControls(0, "IPoNo Help", 1, Trim(DefText), True) = True Then FrmObj.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                IPONOHelp.Ret = True
                IPONOHelp.IpoNo = Val(HelpDT.Rows(0)("IpoNo"))
                IPONOHelp.Style = Trim(HelpDT.Rows(0)("Style"))
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try

    End Function

#End Region
#Region "IPO Help For LcRequest"
     
    ''' <summary>
    ''' Opens the multi-select help form over booked orders joined to work-order detail and header.
    ''' It returns one array entry per selected row in IPONOMulti. Optional flags add buyer/user,
    ''' cancelled and closed filters to the query.
    ''' </summary>
    Public Function IPOHelpForLcRequest_New(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, _
                                            Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False) As IPONOMulti
        ' The arrays are sized 34 (indices 0 to 33), and indices 0 to 29 are filled below, in the
        ' same order as the select list.
        StrColName = New Object(33) {}
        StrColCap = New Object(33) {}
        StrColWidth = New Object(33) {}

        StrColName(0) = "Ipono"
        StrColName(1) = "Orderid"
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


        StrColCap(0) = "IpoNo"
        StrColCap(1) = "Orderid"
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

        StrColWidth(0) = 60
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 80

        ' Buyer and Company columns are collapsed when the caller already filters on them. For
        ' example, StrCond " And BuyerId=12" lowercases to contain "buyerid", so Buyer's width
        ' becomes 0. The test is a plain substring match, so any text containing "buyerid"
        ' triggers it.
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
        ' Convert style 103 formats the dates as dd/mm/yyyy text, which is why ShipDt, the lock
        ' dates and IpoDt are stored into String arrays below. The join conditions are written in
        ' the Where clause, so every appended filter must begin with " And ".
        HelpQry = " Select distinct QryBookedOrders.Ipono,QryBookedOrders.Orderid,Orderno,StyleNo,Convert(varchar(10),ShipDt,103)as ShipDt,ArtNo,Garment, " & _
                  " Season,QryBookedOrders.Qty,Buyer,Company,GarmentId,SeasonID, " & _
                  " CompanyId,BuyerId,Country,CountryID, " & _
                  " OrderDt,Wdqty, " & _
                  " FabSpec,TrimSpec, GarmentType, " & _
                  " Convert(varchar(10),FabLockDt,103)as FabLockDt, Convert(varchar(10),TrimLockDt,103)as TrimLockDt," & _
                  " Convert(varchar(10),IpoDt,103) as IpoDt, " & _
                  " PropSpec,Exchange,Curr,CostNo,ModelNo " & _
                  " From QryBookedOrders,tblWoDtl,tblWoHdr" & _
                  " where QryBookedOrders.OrderId = tblWoDtl.OrderId " & _
                  " And tblWoDtl.Wono=tblWoHdr.Wono  " & _
                  StrCond
        ' strBuyerIds is concatenated directly after "in", so it must already be a bracketed list
        ' such as (3,7). The UserId filter is added only when buyer logging is on as well.
        If blnChkBuyerLog = True Then
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog = True Then
                HelpQry = HelpQry & " And UserId =" & Val(gblUserDet.intUserId)
            End If

        End If
        ' The cancelled and closed flags each add an equality filter on 'N', so passing both
        ' restricts the rows to those that are neither cancelled nor closed.
        If blnWithCancel = True Then
            HelpQry = HelpQry & " And Cancelled ='N'"
        End If
        If blnWithClose = True Then
            HelpQry = HelpQry & " And Closed ='N'"
        End If
        If Len(StrCond) > 0 Then
            HelpQry = HelpQry & StrCond
        End If
        ' Order by is appended last because every filter above has to come before it in the SQL
        ' text.
        HelpQry = HelpQry & " Order by QryBookedOrders.Ipono Desc"

        Dim FrmObj As New frmHelpmulti
        ' The log label is shown whenever buyer filtering applies. Its text is replaced only when
        ' user-level logging is also on; otherwise it keeps whatever text the form gives it.
        If blnChkBuyerLog = True Then
            FrmObj.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then
                FrmObj.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            FrmObj.lblLog.Visible = False
        End If
        ' Unlike the single-row lookups, frmHelpmulti is called without the fifth True argument.
        If FrmObj.PopulateControls(0, "IPO Selection", 1, Trim(StrDeftext)) = True Then FrmObj.ShowDialog()
        Dim cntr As Integer
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Each result array has one slot per row in HelpDT. For example, 3 selected rows
                ' give loopto = 2 and arrays indexed 0 to 2, so index cntr in every array refers
                ' to the same order.
                Dim loopto As Integer = HelpDT.Rows.Count - 1
                IPOHelpForLcRequest_New.Orderid = New Integer(loopto) {}
                IPOHelpForLcRequest_New.Ipono = New Integer(loopto) {}
                IPOHelpForLcRequest_New.OrderNo = New String(loopto) {}
                IPOHelpForLcRequest_New.Style = New String(loopto) {}
                IPOHelpForLcRequest_New.Article = New String(loopto) {}
                IPOHelpForLcRequest_New.Garment = New String(loopto) {}
                IPOHelpForLcRequest_New.Season = New String(loopto) {}
                IPOHelpForLcRequest_New.Qty = New Double(loopto) {}
                IPOHelpForLcRequest_New.Buyer = New String(loopto) {}
                IPOHelpForLcRequest_New.Company = New String(loopto) {}
                IPOHelpForLcRequest_New.GarmentId = New Integer(loopto) {}
                IPOHelpForLcRequest_New.SeasonID = New Integer(loopto) {}
                IPOHelpForLcRequest_New.CompanyID = New Integer(loopto) {}
                IPOHelpForLcRequest_New.BuyerID = New Integer(loopto) {}
                IPOHelpForLcRequest_New.country = New String(loopto) {}
                IPOHelpForLcRequest_New.CountryID = New Integer(loopto) {}
                IPOHelpForLcRequest_New.OrderDt = New String(loopto) {}
                IPOHelpForLcRequest_New.WoQty = New Double(loopto) {}
                IPOHelpForLcRequest_New.FabSpec = New String(loopto) {}
                IPOHelpForLcRequest_New.TrimSpec = New String(loopto) {}
                IPOHelpForLcRequest_New.GarmentType = New String(loopto) {}
                IPOHelpForLcRequest_New.FLockDt = New String(loopto) {}
                IPOHelpForLcRequest_New.TLockDt = New String(loopto) {}
                IPOHelpForLcRequest_New.IPODt = New String(loopto) {}
                IPOHelpForLcRequest_New.ShipDt = New String(loopto) {}
                IPOHelpForLcRequest_New.PropSpec = New String(loopto) {}
                IPOHelpForLcRequest_New.ExRate = New Double(loopto) {}
                IPOHelpForLcRequest_New.Curr = New String(loopto) {}
                IPOHelpForLcRequest_New.CostNo = New Double(loopto) {}
                IPOHelpForLcRequest_New.Dest = New String(loopto) {}
                IPOHelpForLcRequest_New.ShipMode = New String(loopto) {}
                IPOHelpForLcRequest_New.ModelNo = New String(loopto) {}
                IPOHelpForLcRequest_New.FactoryPrice = New Double(loopto) {}


                ' Most fields are copied without Val or Trim, relying on Option Strict Off
                ' conversion. A null or non-numeric value there raises an exception that the Catch
                ' below reports.
                For cntr = 0 To loopto
                    IPOHelpForLcRequest_New.Orderid(cntr) = HelpDT.Rows(cntr)("Orderid")
                    IPOHelpForLcRequest_New.Ipono(cntr) = HelpDT.Rows(cntr)("Ipono")
                    IPOHelpForLcRequest_New.OrderNo(cntr) = HelpDT.Rows(cntr)("Orderno")
                    IPOHelpForLcRequest_New.Style(cntr) = HelpDT.Rows(cntr)("StyleNo")
                    IPOHelpForLcRequest_New.Article(cntr) = HelpDT.Rows(cntr)("Artno")
                    IPOHelpForLcRequest_New.Garment(cntr) = HelpDT.Rows(cntr)("Garment")
                    IPOHelpForLcRequest_New.Season(cntr) = HelpDT.Rows(cntr)("Season")
                    IPOHelpForLcRequest_New.Qty(cntr) = HelpDT.Rows(cntr)("Qty")
                    IPOHelpForLcRequest_New.Buyer(cntr) = HelpDT.Rows(cntr)("Buyer")
                    IPOHelpForLcRequest_New.Company(cntr) = HelpDT.Rows(cntr)("Company")
                    IPOHelpForLcRequest_New.GarmentId(cntr) = HelpDT.Rows(cntr)("GarmentID")
                    IPOHelpForLcRequest_New.SeasonID(cntr) = HelpDT.Rows(cntr)("SeasonID")
                    IPOHelpForLcRequest_New.CompanyID(cntr) = HelpDT.Rows(cntr)("CompanyID")
                    IPOHelpForLcRequest_New.BuyerID(cntr) = HelpDT.Rows(cntr)("BuyerID")
                    IPOHelpForLcRequest_New.country(cntr) = HelpDT.Rows(cntr)("Country")
                    IPOHelpForLcRequest_New.CountryID(cntr) = HelpDT.Rows(cntr)("CountryID")
                    IPOHelpForLcRequest_New.OrderDt(cntr) = HelpDT.Rows(cntr)("OrderDt")
                    IPOHelpForLcRequest_New.WoQty(cntr) = HelpDT.Rows(cntr)("Wdqty")
                    IPOHelpForLcRequest_New.FabSpec(cntr) = HelpDT.Rows(cntr)("FabSpec")
                    IPOHelpForLcRequest_New.TrimSpec(cntr) = HelpDT.Rows(cntr)("TrimSpec")
                    IPOHelpForLcRequest_New.GarmentType(cntr) = HelpDT.Rows(cntr)("GarmentType")
                    IPOHelpForLcRequest_New.FLockDt(cntr) = HelpDT.Rows(cntr)("FabLockDt")
                    IPOHelpForLcRequest_New.TLockDt(cntr) = HelpDT.Rows(cntr)("TrimLockDt")
                    IPOHelpForLcRequest_New.IPODt(cntr) = HelpDT.Rows(cntr)("IpoDt")
                    IPOHelpForLcRequest_New.ShipDt(cntr) = HelpDT.Rows(cntr)("ShipDt")
                    IPOHelpForLcRequest_New.PropSpec(cntr) = HelpDT.Rows(cntr)("PropSpec")
                    ' Val turns non-numeric exchange or cost text into 0 instead of failing, for
                    ' example "abc" gives 0.
                    IPOHelpForLcRequest_New.ExRate(cntr) = Val(HelpDT.Rows(cntr)("exchange"))
                    IPOHelpForLcRequest_New.Curr(cntr) = Trim(HelpDT.Rows(cntr)("Curr"))
                    IPOHelpForLcRequest_New.CostNo(cntr) = Val(HelpDT.Rows(cntr)("Costno"))
                    IPOHelpForLcRequest_New.ModelNo(cntr) = Trim(HelpDT.Rows(cntr)("ModelNo"))
                Next
                ' Ret is set only after every row has copied successfully, so any failure in the
                ' loop leaves it unset even though some arrays are already partly filled.
                IPOHelpForLcRequest_New.Ret = True
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Function

#End Region


#Region " TrimItem Supplier Help"
    ''' <summary>
    ''' Looks up an active trim item with its unit of measure. When exactly one row matches, it is
    ''' returned without showing the dialog. IntDefCol picks the column passed to PopulateControls.
    ''' </summary>
    Public Function TrimITemSupplierPI(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0, Optional ByVal blnActive As Boolean = True, Optional ByVal StrHType As String = "M") As TrimCodeType
        StrColName = New Object(5) {}
        StrColCap = New Object(5) {}
        StrColWidth = New Object(5) {}

        ' The first name carries the T. alias so it matches the qualified T.TrimID in the query,
        ' where the Trim and UOM tables share UOMId.
        StrColName(0) = "T.TrimID"
        StrColName(1) = "ItemCode"
        StrColName(2) = "ItemDesc"
        StrColName(3) = "UOM"
        StrColName(4) = "UOMId"

        StrColCap(0) = "TrimID"
        StrColCap(1) = "Item Code"
        StrColCap(2) = "Item Desc"
        StrColCap(3) = "UOM"
        StrColCap(4) = "UOMId"

        ' TrimID and UOMId are zero width but are still read back by position for the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 200
        StrColWidth(3) = 100
        StrColWidth(4) = 0

        ' strActive is fixed at "Y", so only active trims are listed whatever the caller passes.
        Dim strActive As String = "Y"
        HelpQry = " select T.TrimID,ItemCode,ItemDesc,A.UOMCode,A.UOMId  from tblTrimMst T,TblUOmMst A " & _
               " Where T.UOMId=A.UOMId And T.Active= '" & Trim(strActive) & "' " & strCond

        Dim FrmObj As New frmHelp
        If FrmObj.PopulateControls(IntDefCol, "Trim Master", 1, Trim(strDefText), True) = True Then
            ' HelpDT is already filled by PopulateControls at this point. A single match skips the
            ' dialog; zero or several matches open it so the user can search or choose.
            If HelpDT.Rows.Count <> 1 Then FrmObj.ShowDialog()
        End If

        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimITemSupplierPI.Ret = True
                ' Fields are read by column position (0 to 4), so the select list order must stay
                ' TrimID, ItemCode, ItemDesc, UOMCode, UOMId.
                TrimITemSupplierPI.TrimID = Val(HelpDT.Rows(0)(0))
                TrimITemSupplierPI.ItemCode = Trim(HelpDT.Rows(0)(1))
                TrimITemSupplierPI.TrimDesc = Trim(HelpDT.Rows(0)(2))
                TrimITemSupplierPI.UOM = Trim(HelpDT.Rows(0)(3))
                TrimITemSupplierPI.UOMID = Val(HelpDT.Rows(0)(4))
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try

    End Function
#End Region

End Class
