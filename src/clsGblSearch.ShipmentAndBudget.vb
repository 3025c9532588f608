Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Looks up order and assortment lines by building a 22-column list over order details,
    ''' assortment headers and countries. It then opens frmHelp and fills the function's own return
    ''' value from the first row of HelpDT.
    ''' </summary>
    Public Function ShipIpoHelp(ByVal DefText As String, ByVal StrCond As String) As ShipIpoNoType
        Dim Fm As frmHelp
        ' An upper bound of 21 gives 22 slots, and all of them are filled. Names, captions and
        ' widths share indexes.
        ReDim StrColName(21)
        ReDim StrColCap(21)
        ReDim StrColWidth(21)
        StrColName(0) = "IpoNo"
        StrColName(1) = "OrderNo"
        StrColName(2) = "OrderID"
        StrColName(3) = "Style"
        StrColName(4) = "Color"
        StrColName(5) = "Country"
        StrColName(6) = "CountryID"
        StrColName(7) = "Dest"
        StrColName(8) = "ShipMode"
        StrColName(9) = "Curr"
        StrColName(10) = "OrderQty"
        StrColName(11) = "AlShipQty"
        StrColName(12) = "ShipQty"
        StrColName(13) = "BalQty"
        StrColName(14) = "Unit"
        StrColName(15) = "Rate"
        StrColName(16) = "Amount"
        StrColName(17) = "ShipType"
        StrColName(18) = "Remarks"
        StrColName(19) = "SlNo"
        StrColName(20) = "ID"
        StrColName(21) = "CancelQty"


        StrColCap(0) = "IpoNo"
        StrColCap(1) = "OrderNo"
        StrColCap(2) = "OrderID"
        StrColCap(3) = "Style"
        StrColCap(4) = "Color"
        StrColCap(5) = "Country"
        StrColCap(6) = "CountryID"
        StrColCap(7) = "Dest"
        StrColCap(8) = "ShipMode"
        StrColCap(9) = "Curr"
        StrColCap(10) = "OrdQty"
        StrColCap(11) = "AlShipQty"
        StrColCap(12) = "ShipQty"
        StrColCap(13) = "BalQty"
        StrColCap(14) = "Unit"
        StrColCap(15) = "Rate"
        StrColCap(16) = "Amount"
        StrColCap(17) = "ShipType"
        StrColCap(18) = "Remarks"
        StrColCap(19) = "SlNo"
        StrColCap(20) = "ID"
        StrColCap(21) = "CancelQty"

        ' Only IpoNo, OrderNo, Style, Color, Country and OrderQty get a width; the other sixteen
        ' columns have width 0.
        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 100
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


        ' BalQty is the assortment quantity less what has already been shipped and cancelled: Qty
        ' 1000, ShipQty 600 and CancelQty 50 give 1000 − 650 = 350. ShipQty, Amount and SLNO come
        ' back as a constant 0, ShipType as 'Full' and Remarks as empty text, so those fields
        ' start from fixed values rather than stored ones. Style joins the order's Style and ArtNo
        ' with '/'. StrCond is inserted right after the join conditions and before the Order by,
        ' so it must start with " And ".
        HelpQry = " SElect O.IpoNo,O.OrderNo,O.OrderID,O.Style+'/'+O.ArtNo as Style, A.Color,C.country,c.countryId,O.Dest,O.ShipMode,O.Curr,A.OrderQty, " & _
                  " A.ShipQty as AlShipQty,0 as ShipQty,(A.Qty-(A.ShipQty+A.CancelQty)) as BalQty,O.Unit,O.Rate, " & _
                  " 0 as Amount,'Full' as ShipType,'' as Remarks,0 as SLNO,A.ID,A.CancelQty " & _
                  " from tblOrderDtl O,tblAssortHdr A,tblCountryMst C " & _
                  " Where O.OrderID=A.OrderID And O.countryID=c.CountryID " & StrCond & " Order by O.OrderID Desc"

        Fm = New frmHelp

        ' The dialog opens only if PopulateControls returns True. Either way, HelpDT is read next.
        If Fm.PopulateControls(0, "Order Help", 1, "", True) = True Then
            Fm.ShowDialog()
        End If

        ' With ShipIpoHelp works on the function's implicit return variable. End Function returns
        ' it without a Return statement, so every value set in this block is what the caller
        ' receives.
        With ShipIpoHelp

            Try
                If HelpDT.Rows.Count <> 0 Then
                    .Ret = True
                    ' IpoNo is read by position 0, so it must stay first in the select list. The
                    ' other fields are read by name, and case differences such as "ORderNO" still
                    ' match.
                    .IpoNo = Val(HelpDT.Rows(0).Item(0))
                    .OrderNo = Trim(CStr(HelpDT.Rows(0).Item("ORderNO")))
                    .OrderId = Val(HelpDT.Rows(0).Item("OrderID"))
                    .Style = Trim(CStr(HelpDT.Rows(0).Item("Style")))
                    .color = Trim(CStr(HelpDT.Rows(0).Item("Color")))
                    .Country = Trim(CStr(HelpDT.Rows(0).Item("Country")))
                    .countryId = Val(HelpDT.Rows(0).Item("CountryID"))
                    .Dest = Trim(CStr(HelpDT.Rows(0).Item("Dest")))
                    .Mode = Trim(CStr(HelpDT.Rows(0).Item("ShipMode")))
                    .curr = Trim(CStr(HelpDT.Rows(0).Item("Curr")))
                    .OrdQTy = Val(HelpDT.Rows(0).Item("OrderQty"))
                    .AlShipQty = Val(HelpDT.Rows(0).Item("alShipQty"))
                    .ShipQty = Val(HelpDT.Rows(0).Item("ShipQty"))
                    .BalQty = Val(HelpDT.Rows(0).Item("BalQty"))
                    .Unit = Trim(CStr(HelpDT.Rows(0).Item("Unit")))
                    .Rate = Val(HelpDT.Rows(0).Item("rate"))
                    .Amount = Val(HelpDT.Rows(0).Item("Amount"))
                    .Shiptype = Trim(CStr(HelpDT.Rows(0).Item("ShipType")))
                    .Remarks = Trim(CStr(HelpDT.Rows(0).Item("Remarks")))
                    .slno = Val(HelpDT.Rows(0).Item("SlNo"))
                    .ID = Val(HelpDT.Rows(0).Item("ID"))
                    .CancelQty = Val(HelpDT.Rows(0).Item("CancelQty"))
                End If

            Catch ex As Exception
                ' Fields set before the failure keep their values, so .Ret = False is the flag
                ' callers should test.
                .Ret = False
                MsgBox(ex.ToString)
            End Try
        End With
    End Function
    ''' <summary>
    ''' Looks up sample size programs by joining size headers to sample headers and buyers. It opens
    ''' frmHelp and fills SampleSizeHelp from row 0 of HelpDT.
    ''' </summary>
    Public Function SampleSizeHelp(ByVal DefText As String, ByVal StrCond As String) As SampSizeType
        Dim Fm As frmHelp
        ' An upper bound of 20 gives 21 slots, but only 0 to 10 are filled, matching the eleven
        ' columns of the query.
        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)

        ' Name entry 0 keeps the "s." prefix, while the query returns that column as ProgID.
        ' ProgNo is read below by position 0 rather than by this name.
        StrColName(0) = "s.ProgID"
        StrColName(1) = "EntryDt"
        StrColName(2) = "SamplesNo"
        StrColName(3) = "SampNo"
        StrColName(4) = "SampDt"
        StrColName(5) = "JobNo"
        StrColName(6) = "JobDt"
        StrColName(7) = "Buyer"
        StrColName(8) = "BuyerID"
        StrColName(9) = "OrderNo"
        StrColName(10) = "Style"

        StrColCap(0) = "ProgNo"
        StrColCap(1) = "EntryDt"
        StrColCap(2) = "SamplesNo"
        StrColCap(3) = "SampNo"
        StrColCap(4) = "Sampdt"
        StrColCap(5) = "JobNo"
        StrColCap(6) = "JobDt"
        StrColCap(7) = "Buyer"
        StrColCap(8) = "BuyerID"
        StrColCap(9) = "OrderNo"
        StrColCap(10) = "Style"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 50
        StrColWidth(4) = 100
        StrColWidth(5) = 50
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 100

        ' Three dates are converted with style 103 to dd/mm/yyyy text, so EntryDt, SampDt and
        ' JobDt reach the result as strings. The comma joins act as inner joins, so only size
        ' headers whose sample and buyer exist are returned. StrCond sits before the Order by and
        ' must start with " And ".
        HelpQry = " Select s.ProgID,Convert(Varchar(10),s.EntryDt,103) as EntryDt, H.SamplesNo,S.SampNo,convert(varchar(10),H.SampDate,103)as SampDt,S.JobNo, " & _
                  " convert(varchar(10),H.JobDate,103) as JobDt,B.Buyer,B.buyerID,H.OrderNo,H.Style " & _
                  " from tblSampleSizehdr S,tblSamplehdr H,tblBuyerMst B " & _
                  " where S.SampNo=h.SampNo and B.BuyerID=h.BuyerID " & StrCond & " Order by s.ProgID desc "
        Fm = New frmHelp
        With SampleSizeHelp
            ' The dialog call sits inside With SampleSizeHelp but does not touch the return value;
            ' the fields are set only in the Try block.
            If Fm.PopulateControls(0, "Sampel Size Help", 1, Trim(DefText), True) = True Then
                Fm.ShowDialog()
            End If
            Try
                ' Numbers go through Val and text through Trim. ProgNo is taken by position 0
                ' because the select list has ProgID first.
                If HelpDT.Rows.Count <> 0 Then
                    .Ret = True
                    .ProgNo = Val(HelpDT.Rows(0).Item(0))
                    .EntryDt = Trim(HelpDT.Rows(0).Item("Entrydt"))
                    .SampsNo = Val(HelpDT.Rows(0).Item("SamplesNo"))
                    .SampNo = Val(HelpDT.Rows(0).Item("SampNo"))
                    .SampDt = Trim(HelpDT.Rows(0).Item("Sampdt"))
                    .JobNo = Val(HelpDT.Rows(0).Item("jobNo"))
                    .jobDt = Trim(HelpDT.Rows(0).Item("JobDt"))
                    .Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                    .BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                    .OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo"))
                    .Style = Trim(HelpDT.Rows(0).Item("Style"))
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End With
    End Function
    ''' <summary>
    ''' Looks up budgets by joining budget headers to QryBookedOrders on OrderID. It opens frmHelp
    ''' and fills BudgetHelp from the first row of HelpDT.
    ''' </summary>
    Public Function BudgetHelp(ByVal DefText As String, ByVal StrCond As String) As BudgetType
        Dim Fm As frmHelp
        ' An upper bound of 20 gives 21 slots, and only indexes 0 to 18 are filled.
        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)

        StrColName(0) = "BudgetNo"
        StrColName(1) = "BudgetDt"
        StrColName(2) = "IPONO"
        StrColName(3) = "OrderNo"
        StrColName(4) = "Style"
        StrColName(5) = "ArtNO"
        StrColName(6) = "Company"
        StrColName(7) = "CompanyID"
        StrColName(8) = "Buyer"
        StrColName(9) = "BuyerID"
        StrColName(10) = "Country"
        StrColName(11) = "CountryID"
        StrColName(12) = "ExRate"
        StrColName(13) = "Curr"
        StrColName(14) = "Garment"
        StrColName(15) = "GarmentID"
        StrColName(16) = "Season"
        StrColName(17) = "SeasonId"
        StrColName(18) = "OrderID"


        StrColCap(0) = "BudgetNo"
        StrColCap(1) = "BudgetDt"
        StrColCap(2) = "IPONO"
        StrColCap(3) = "OrderNo"
        StrColCap(4) = "Style"
        StrColCap(5) = "ArtNO"
        StrColCap(6) = "Company"
        StrColCap(7) = "CompanyID"
        StrColCap(8) = "Buyer"
        StrColCap(9) = "BuyerID"
        StrColCap(10) = "Country"
        StrColCap(11) = "CountryID"
        StrColCap(12) = "ExRate"
        StrColCap(13) = "Curr"
        StrColCap(14) = "Garment"
        StrColCap(15) = "GarmentID"
        StrColCap(16) = "Season"
        StrColCap(17) = "SeasonId"
        StrColCap(18) = "OrderID"


        ' IPONO, ExRate and Curr get 50 instead of 100. Every Id column and OrderID get 0.
        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 50
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 50
        StrColWidth(13) = 50
        StrColWidth(14) = 100
        StrColWidth(15) = 0
        StrColWidth(16) = 100
        StrColWidth(17) = 0
        StrColWidth(18) = 0

        ' ExRate comes from the budget header B, while the order, buyer, company, country, garment
        ' and season details come from QryBookedOrders Q. The inner join drops any budget whose
        ' OrderID has no row in Q. BudgetDt becomes dd/mm/yyyy text through style 103. StrCond is
        ' inserted before the Order by, so it must start with " And ".
        HelpQry = " Select BudgetNo,convert(Varchar(10),BudgetDt,103) as BudgetDt,Q.IPONO,Q.OrderNo,Q.Style,Q.ArtNo, Q.Company,Q.companyID,Q.Buyer,Q.BuyerID, " & _
                  " Q.Country,q.countryID,B.Exrate,Q.Curr, " & _
                  " Q.Garment, Q.GarmentID, Q.Season, Q.SeasonID, Q.OrderID " & _
                  " from  tblBudgethdr B,QryBookedOrders Q " & _
                  " Where B.OrderID = q.OrderID " & StrCond & " Order by BudgetNo Desc"

        Fm = New frmHelp
        With BudgetHelp

            If Fm.PopulateControls(0, "Budget Help", 1, Trim(DefText), True) = True Then
                Fm.ShowDialog()
            End If

            Try
                ' Only row 0 is read. If HelpDT is empty, no field is set and .Ret is never
                ' assigned here.
                If HelpDT.Rows.Count <> 0 Then
                    .Ret = True
                    .BudgetNo = Val(HelpDT.Rows(0).Item("BudgetNo"))
                    .BudgetDt = Trim(HelpDT.Rows(0).Item("Budgetdt"))
                    .IPONO = Val(HelpDT.Rows(0).Item("IPONO"))
                    .OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo"))
                    .Style = Trim(HelpDT.Rows(0).Item("Style"))
                    .artNo = Trim(HelpDT.Rows(0).Item("artNo"))
                    .Company = Trim(HelpDT.Rows(0).Item("Company"))
                    .companyID = Val(HelpDT.Rows(0).Item("CompanyID"))
                    .Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                    .BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                    .country = Trim(HelpDT.Rows(0).Item("Country"))
                    .CountryId = Val(HelpDT.Rows(0).Item("CountryId"))
                    .ExRate = Val(HelpDT.Rows(0).Item("Exrate"))
                    .Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                    .Garment = Trim(HelpDT.Rows(0).Item("Garment"))
                    .GarmentID = Val(HelpDT.Rows(0).Item("GarmentID"))
                    .Season = Trim(HelpDT.Rows(0).Item("Season"))
                    .SeasonID = Val(HelpDT.Rows(0).Item("SeasonID"))
                    .OrderID = Val(HelpDT.Rows(0).Item("OrderID"))

                End If

            Catch ex As Exception
                ' Fields copied before the failure stay set, so callers should rely on .Ret rather
                ' than the other fields.
                .Ret = False
                MsgBox(ex.ToString)
            End Try
        End With

    End Function

End Class
