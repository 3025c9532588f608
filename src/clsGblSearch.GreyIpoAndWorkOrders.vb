Partial Public Class clsGblSearch

#Region "Order Confirm IPO Help"

    ''' <summary>
    ''' Lets the user pick a booked order that still has unendorsed quantity, optionally narrowed to
    ''' the logged-in user's buyers, and returns the chosen row with Ret True, or Ret not set when
    ''' nothing comes back.
    ''' </summary>
    Public Function EndorsIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO

        ReDim StrColName(8)
        ReDim StrColCap(8)
        ReDim StrColWidth(8)

        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "Style"
        StrColName(4) = "ArtNo"
        StrColName(5) = "Garment"
        StrColName(6) = "Season"
        StrColName(7) = "OrdQty"
        StrColName(8) = "EndQty"

        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNO"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Style"
        StrColCap(4) = "Article. No"
        StrColCap(5) = "Garment"
        StrColCap(6) = "Season"
        StrColCap(7) = "Order Qty"
        StrColCap(8) = "Endorsed Qty"

        ' Orderid gets width 0 in the grid, but it stays in the query and is still read back into
        ' .Orderid after the dialog closes.
        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 80

        ' The buyer filter is added to StrCond itself, so it lands in the Where clause ahead of
        ' the Group By and limits rows before they are summed.
        If blnChkBuyerLog = True Then
            ' No parentheses are added around strBuyerIds, so for SQL's In to parse it must
            ' already hold a bracketed list such as (3,7).
            StrCond = StrCond & " And D.BuyerId in " & Trim(gblUserDet.strBuyerIds)
            ' The user filter applies only when both blnChkBuyerLog and blnBuyerlog are True, and
            ' Val turns intUserId into a number before it is joined into the text.
            If gblUserDet.blnBuyerlog = True Then StrCond = StrCond & " And UserId =" & Val(gblUserDet.intUserId)
        End If
        ' StrCond is spliced between the joins and the Group By, so it must start with " And " and
        ' can only test row-level columns. Style and ArtNo are wrapped in isnull, so they come
        ' back as empty text rather than DBNull. Having keeps an order only while ordered quantity
        ' exceeds endorsed quantity: summed Qty 500 and DocQty 300 leaves 200, so the order is
        ' shown, while 500 and 500 leaves 0, so it is dropped.
        HelpQry = "select D.Orderid,D.Ipono,D.Orderno,isnull(D.Style,'') as Style,isnull(D.ArtNo,'') as ArtNo,GM.Garment,Sm.Season,Sum(Ad.Qty) as OrdQty,Sum(Ad.DocQty) as EndQty from QryBookedOrders as d,tblAssortDtl as AD,  tblGarmentMst as GM,tblSeasonMst as Sm  where D.Orderid = Ad.orderid And D.GarmentId = GM.GarmentId  And D.SeasonId = Sm.SeasonId " & StrCond & " group by D.Ipono,D.Orderid,D.Orderno,D.Style,D.ArtNo,GM.Garment,Sm.Season  Having Sum(Ad.Qty)-Sum(Ad.DocQty)>0  Order by D.Orderid desc "

        Dim Frm As New frmHelp
        ' lblLog is shown only for buyer-filtered lookups, and its text changes only when the user
        ' filter was also added, matching the conditions used to build StrCond above.
        If blnChkBuyerLog = True Then
            Frm.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then Frm.lblLog.Text = "Buyer+User Loged Help"
        Else
            Frm.lblLog.Visible = False
        End If

        If Frm.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True) = True Then
            Frm.ShowDialog()
        End If
        Dim Ret As IPONO
        Try
            With Ret
                ' Only the first row of HelpDT is used. .Ret = True is the last assignment, so if
                ' an earlier assignment throws, the Catch is reached with Ret not yet True even
                ' though some fields may already be filled.
                If HelpDT.Rows.Count <> 0 Then
                    .Orderid = HelpDT.Rows(0)("Orderid")
                    .Ipono = HelpDT.Rows(0)("Ipono")
                    .OrderNo = HelpDT.Rows(0)("Orderno")
                    .Style = HelpDT.Rows(0)("Style")
                    .Article = HelpDT.Rows(0)("Artno")
                    .Garment = HelpDT.Rows(0)("Garment")
                    .Season = HelpDT.Rows(0)("Season")
                    .Qty = HelpDT.Rows(0)("OrdQty")
                    .DocQty = HelpDT.Rows(0)("EndQty")
                    .Ret = True
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
#End Region

#Region "Grey Ipo Help"
    ''' <summary>
    ''' Lists distinct booked orders that have lines on fabric purchase orders of POType 'G',
    ''' highest Ipono first, and returns the chosen order's identity, company, buyer and country
    ''' fields.
    ''' </summary>
    Public Function GreyIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)

        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "Style"
        StrColName(4) = "ArtNo"
        StrColName(5) = "Company"
        StrColName(6) = "CompanyID"
        StrColName(7) = "Buyer"
        StrColName(8) = "BuyerID"
        StrColName(9) = "Country"
        StrColName(10) = "CountryID"

        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNO"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Style"
        StrColCap(4) = "Article. No"
        StrColCap(5) = "Company"
        StrColCap(6) = "CompanyID"
        StrColCap(7) = "Buyer"
        StrColCap(8) = "BuyerID"
        StrColCap(9) = "Country"
        StrColCap(10) = "CountryID"

        ' CompanyID, BuyerID and CountryID get width 0 next to their visible names, but all three
        ' are still read back from the row below.
        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 0

        ' An order reaches fabric purchase lines only through its spec: O to S on OrderID, S to D
        ' on SpNo, D to P on PoNo. Distinct collapses the repeats when an order has several PO
        ' lines. StrCond sits between these joins and the POType test, so it must begin with " And
        ' " and be a complete condition.
        HelpQry = " Select Distinct O.Orderid,Ipono,Orderno,Style,ArtNo,  Company,O.CompanyId, Buyer, BuyerId, Country, CountryID  " & _
                      " From QryBookedOrders O,tblFabPurHdr P,TblFabSpec S,tblFabPurDtl D  " & _
                      " Where 1 = 1 And P.PoNo=D.PoNo And s.SpNo=D.SpNo And O.OrderID=S.OrderID " & StrCond & " And POType='G' "

        HelpQry = HelpQry & " Order by Ipono Desc"
        Dim Frm As New frmHelp
        If Frm.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True) = True Then
            Frm.ShowDialog()
        End If
        Dim Ret As IPONO
        Try
            With Ret
                If HelpDT.Rows.Count <> 0 Then
                    .Orderid = HelpDT.Rows(0)("Orderid")
                    .Ipono = HelpDT.Rows(0)("Ipono")
                    .OrderNo = HelpDT.Rows(0)("Orderno")
                    .Style = HelpDT.Rows(0)("Style")
                    .Article = HelpDT.Rows(0)("Artno")
                    .Buyer = HelpDT.Rows(0)("Buyer")
                    .Company = HelpDT.Rows(0)("Company")
                    .CompanyID = HelpDT.Rows(0)("CompanyID")
                    .BuyerID = HelpDT.Rows(0)("BuyerID")
                    .country = HelpDT.Rows(0)("Country")
                    .CountryID = HelpDT.Rows(0)("CountryID")
                    .Ret = True
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
#End Region

#Region "Trim Ipo Help"
    ''' <summary>
    ''' Does the same selection as GreyIPOHelp, but over trim purchase headers, details and specs,
    ''' keeping POType 'P' instead of 'G'.
    ''' </summary>
    Public Function TrimGreyIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)

        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "Style"
        StrColName(4) = "ArtNo"
        StrColName(5) = "Company"
        StrColName(6) = "CompanyID"
        StrColName(7) = "Buyer"
        StrColName(8) = "BuyerID"
        StrColName(9) = "Country"
        StrColName(10) = "CountryID"

        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNO"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Style"
        StrColCap(4) = "Article. No"
        StrColCap(5) = "Company"
        StrColCap(6) = "CompanyID"
        StrColCap(7) = "Buyer"
        StrColCap(8) = "BuyerID"
        StrColCap(9) = "Country"
        StrColCap(10) = "CountryID"

        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 0

        ' Here StrCond comes after the POType test and before the spec joins, so it also needs a
        ' leading " And ". A condition on S or O columns still works, because all four tables are
        ' listed in From wherever their join tests appear.
        HelpQry = " Select Distinct O.Orderid,Ipono,Orderno,Style,ArtNo, Company, O.CompanyId, Buyer, BuyerId, Country, CountryID  " & _
                        "From QryBookedOrders O,tblTrimPurHdr P,tblTrimPurDtl D,tblTrimSpec s  " & _
                        "Where 1 = 1 " & _
                        " and P.Pono=d.PONO And POType='P' " & StrCond & " And S.SpNo=D.SPNo And S.OrderID=O.OrderID "
        HelpQry = HelpQry & " Order by Ipono Desc"
        Dim Frm As New frmHelp
        If Frm.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True) = True Then
            Frm.ShowDialog()
        End If
        Dim Ret As IPONO
        Try
            With Ret
                If HelpDT.Rows.Count <> 0 Then
                    .Orderid = HelpDT.Rows(0)("Orderid")
                    .Ipono = HelpDT.Rows(0)("Ipono")
                    .OrderNo = HelpDT.Rows(0)("Orderno")
                    .Style = HelpDT.Rows(0)("Style")
                    .Article = HelpDT.Rows(0)("Artno")

                    .Buyer = HelpDT.Rows(0)("Buyer")
                    .Company = HelpDT.Rows(0)("Company")
                    .CompanyID = HelpDT.Rows(0)("CompanyID")
                    .BuyerID = HelpDT.Rows(0)("BuyerID")
                    .country = HelpDT.Rows(0)("Country")
                    .CountryID = HelpDT.Rows(0)("CountryID")
                    .Ret = True
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
#End Region

#Region "WO Help"
    ''' <summary>
    ''' Lists work orders with LotClose 'N', joined to their booked order header, unit account and
    ''' delivery view, optionally limited to the user's buyers, and returns the chosen row, highest
    ''' WoNo first.
    ''' </summary>
    Public Function WOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClosed As Boolean = False) As WOTYPE
        ReDim StrColName(19)
        ReDim StrColCap(19)
        ReDim StrColWidth(19)

        StrColName(0) = "WoNo"
        StrColName(1) = "WoDt"
        StrColName(2) = "Unit"
        StrColName(3) = "W.DelDt"
        StrColName(4) = "UnitId"
        StrColName(5) = "Q.Ipono"
        StrColName(6) = "Style"
        StrColName(7) = "Garment"
        StrColName(8) = "Season"
        StrColName(9) = "WoQty"
        StrColName(10) = "Buyer"
        StrColName(11) = "BuyerID"
        StrColName(12) = "Started"
        StrColName(13) = "Company"
        StrColName(14) = "CompanyId"
        StrColName(15) = "SuppCostNo"
        StrColName(16) = "ConfirmCost"
        StrColName(17) = "LCMade"
        StrColName(18) = "GShCode"

        StrColCap(0) = "FOS.No."
        StrColCap(1) = "FOS.Date"
        StrColCap(2) = "Production Unit"
        StrColCap(3) = "Del Req. Date"
        StrColCap(4) = "UnitId"
        StrColCap(5) = "IpoNO"
        StrColCap(6) = "Style"
        StrColCap(7) = "Garment"
        StrColCap(8) = "Season"
        StrColCap(9) = "Qty"
        StrColCap(10) = "Buyer"
        StrColCap(11) = "BuyerId"
        StrColCap(12) = "Started"
        StrColCap(13) = "Company"
        StrColCap(14) = "CompanyId"
        StrColCap(15) = "SuppCostNo"
        StrColCap(16) = "ConfirmCost"
        StrColCap(17) = "LCMade"
        StrColCap(18) = "GShCode"

        StrColWidth(0) = 60
        StrColWidth(1) = 70
        StrColWidth(2) = 100
        StrColWidth(3) = 70
        StrColWidth(4) = 0
        StrColWidth(5) = 50
        StrColWidth(6) = 80
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 100
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0

        ' The Where clause ends with no pending And, so each later addition (buyer filter,
        ' StrCond, Order By) is appended as plain text, and every condition must begin with " And
        ' ". D is joined on Ipono, and Distinct folds rows that match in every selected column.
        HelpQry = " Select Distinct W.WoNo,Convert(Varchar(10),W.WoDt,103) as WoDt, " & _
                  " G.AccName as Unit,Convert(Varchar(10), D.Factory_Delivery_Date, 103) as DelDt, " & _
                  " W.UnitId,Q.Ipono,Style, " & _
                  " Garment, Season,W.WoQty,Buyer,BuyerId, " & _
                  " W.Started, Q.Company, Q.CompanyId, W.SuppCostNo,W.ConfirmCost,W.LCMade,G.ShCode  as GShCode From " & _
                  " QryBookedOrderHeader Q,tblWOHdr W, tblGenMst G, ViewWorkOrderwiseView D " & _
                  "Where " & _
                  " W.UnitId = G.AccId And W.Ipono=Q.Ipono  And W.LotClose = 'N' AND W.IPONO = D.IPONO  "

        ' Unlike EndorsIPOHelp, the buyer and user filters go straight into HelpQry rather than
        ' StrCond, and both columns are qualified with Q.
        If blnChkBuyerLog = True Then
            HelpQry = HelpQry & " And Q.BuyerId in " & gblUserDet.strBuyerIds
            If gblUserDet.blnBuyerlog = True Then HelpQry = HelpQry & " And Q.UserId =" & Val(gblUserDet.intUserId)
        End If
        ' An empty StrCond adds nothing. Any other StrCond is appended verbatim after the buyer
        ' filter.
        If Len(StrCond) > 0 Then HelpQry = HelpQry & StrCond

        ' Order By has to be the final addition, since any condition appended after it would break
        ' the statement.
        HelpQry = HelpQry & " Order by W.WoNo Desc"
        Dim Frm As New frmHelp
        If blnChkBuyerLog = True Then
            Frm.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then Frm.lblLog.Text = "Buyer+User Loged Help"
        Else
            Frm.lblLog.Visible = False
        End If

        If Frm.PopulateControls(0, "Factory Order Sheet HELP", 1, Trim(StrDeftext), True) = True Then
            Frm.ShowDialog()
        End If
        Dim Ret As WOTYPE
        Try
            With Ret
                If HelpDT.Rows.Count <> 0 Then
                    ' WoNo, Ipono and DelDt are read by position 0, 5 and 3, so reordering the
                    ' select list changes which values land in these fields even if the names stay
                    ' the same.
                    .WONO = HelpDT.Rows(0)(0)
                    .WODate = HelpDT.Rows(0)("WODt")
                    .Ipono = HelpDT.Rows(0)(5)

                    .Style = HelpDT.Rows(0)("Style")
                    .Garment = HelpDT.Rows(0)("Garment")
                    .Season = HelpDT.Rows(0)("Season")
                    .Qty = HelpDT.Rows(0)("WoQty")
                    .Buyer = HelpDT.Rows(0)("Buyer")
                    .BuyerID = HelpDT.Rows(0)("BuyerID")
                    ' Unit joins the trimmed account name with its short code in brackets. A unit
                    ' named Mill with ShCode M1 becomes "Mill(M1)". GShCode has width 0 in the
                    ' grid and is used only here.
                    .Unit = Trim(HelpDT.Rows(0)("Unit")) & "(" & Trim(HelpDT.Rows(0)("GShCode")) & ")"
                    .UnitId = HelpDT.Rows(0)("UnitID")
                    .DelDt = HelpDT.Rows(0)(3)
                    .Started = HelpDT.Rows(0)("Started")
                    .Company = HelpDT.Rows(0)("Company")
                    .CompanyId = HelpDT.Rows(0)("CompanyId")
                    .ConfirmCost = HelpDT.Rows(0)("ConfirmCost")
                    .SuppCostNo = HelpDT.Rows(0)("SuppCostNo")
                    .LCMade = HelpDT.Rows(0)("LCMade")
                    .Ret = True
                Else
                    .Ret = False
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' Lists distinct work orders that have fabric BOM lines whose FabID exists in the fabric
    ''' master, together with unit and booked order details, highest WONO first. Unlike WOHelp, this
    ''' query has no LotClose filter.
    ''' </summary>
    Public Function WOIssHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "") As WOTYPE

        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)
        StrColName(0) = "WoNo"
        StrColName(1) = "WoDt"
        StrColName(2) = "Unit"
        StrColName(3) = "UnitId"
        StrColName(4) = "Ipono"
        StrColName(5) = "Orderno"
        StrColName(6) = "Style"
        StrColName(7) = "ArtNo"
        StrColName(8) = "Buyer"
        StrColName(9) = "BuyerID"
        StrColName(10) = "Company"
        StrColName(11) = "CompanyId"
        StrColName(12) = "OrderID"

        StrColCap(0) = "Wo. No."
        StrColCap(1) = "WO. Date"
        StrColCap(2) = "Production Unit"
        StrColCap(3) = "UnitId"
        StrColCap(4) = "IpoNO"
        StrColCap(5) = "OrderNo"
        StrColCap(6) = "Style"
        StrColCap(7) = "Art No"
        StrColCap(8) = "Buyer"
        StrColCap(9) = "BuyerId"
        StrColCap(10) = "Company"
        StrColCap(11) = "CompanyId"
        StrColCap(12) = "OrderID"

        StrColWidth(0) = 60
        StrColWidth(1) = 70
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 70
        StrColWidth(5) = 50
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        ' StrCond sits just before Order By, so it must start with " And ". It may refer to any of
        ' the five aliased tables, including B and F, even though none of their columns are
        ' selected.
        HelpQry = " Select Distinct B.WONO,Convert(Varchar(10),W.WoDt,103) as WoDt,G.AccName as unit,G.AccId as UnitID, " & _
                " O.IPONO, O.OrderNo, O.Style, O.ArtNo, O.Buyer, O.BuyerId, O.Company, O.CompanyID, O.OrderID " & _
                " from tblBomFabricDtl B,tblWOHdr W,tblGenMst G,QryBookedOrders O,tblFabricMst F " & _
                " where B.WONO = W.WONO And G.AccID = W.UnitID And O.OrderId = W.OrderID " & _
                "And F.FabID=B.FabID " & StrCond & _
                " Order by B.WONO Desc"

        Dim Frm As New frmHelp
        If Frm.PopulateControls(0, "Wo No HELP", 1, Trim(StrDeftext), True) = True Then
            Frm.ShowDialog()
        End If
        Dim Ret As WOTYPE
        Try
            With Ret
                If HelpDT.Rows.Count <> 0 Then
                    ' Fields are read by name here, unlike WOHelp's positional reads. Started,
                    ' DelDt, Garment, Season, Qty and the cost fields are not selected, so they
                    ' keep their defaults in the returned WOTYPE.
                    .WONO = HelpDT.Rows(0)("WONO")
                    .WODate = HelpDT.Rows(0)("WODt")
                    .Orderid = HelpDT.Rows(0)("Orderid")
                    .Ipono = HelpDT.Rows(0)("Ipono")
                    .OrderNo = HelpDT.Rows(0)("Orderno")
                    .Style = HelpDT.Rows(0)("Style")
                    .Article = HelpDT.Rows(0)("Artno")

                    .Buyer = HelpDT.Rows(0)("Buyer")
                    .BuyerID = HelpDT.Rows(0)("BuyerID")
                    .Unit = HelpDT.Rows(0)("Unit")
                    .UnitId = HelpDT.Rows(0)("UnitID")
                    .Company = HelpDT.Rows(0)("Company")
                    .CompanyId = HelpDT.Rows(0)("CompanyId")
                    .Ret = True
                Else
                    .Ret = False
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
#End Region

End Class
