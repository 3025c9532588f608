Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Single-select order lookup over order details, buyers and order headers. StrCond is appended
    ''' straight after the join conditions, so it must begin with " And". Results are ordered by
    ''' StyleNo.
    ''' </summary>
    Public Function OrderNohelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "") As OrderType
        ReDim StrColName(7)
        ReDim StrColCap(7)
        ReDim StrColWidth(7)
        StrColName(0) = "OrderNo"
        StrColName(1) = "OrderId"
        StrColName(2) = "StyleNo"
        StrColName(3) = "ArtNo"
        StrColName(4) = "IpoNo"
        StrColName(5) = "Buyer"
        StrColName(6) = "BuyerId"

        StrColCap(0) = "Order No"
        StrColCap(1) = "OrderId"
        StrColCap(2) = "StyleNo"
        StrColCap(3) = "ArtNo"
        StrColCap(4) = "IpoNo"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "BuyerId"

        StrColWidth(0) = 150
        StrColWidth(1) = 0
        StrColWidth(2) = 150
        StrColWidth(3) = 150
        StrColWidth(4) = 150
        StrColWidth(5) = 150
        StrColWidth(6) = 0
        ' Distinct removes repeated rows produced by the three-table join. BuyAgent supplies the
        ' buyer name for OD.BuyerId.
        HelpQry = "Select Distinct OD.OrderNo,OD.OrderId,OH.StyleNo,OD.ArtNo,OD.IpoNo,BM.Buyer,OD.BuyerId From tblOrderDtl as OD, BuyAgent as BM ,tblorderHdr as OH where OD.BuyerId=BM.BuyerId and OD.ipono=OH.ipono " _
                    & StrCond & " Order by StyleNo"

        Dim RET As Boolean
        Dim Frmobj As frmHelp

        Frmobj = New frmHelp
        RET = Frmobj.PopulateControls(0, "Style Help", 1, Trim(StrDeftext), True)

        If RET = True Then
            Frmobj.ShowDialog()

        End If
        ' The form is disposed right after the dialog. HelpDT is still read afterwards, so the
        ' result is taken from HelpDT and not from the form object.
        Frmobj.Dispose()

        Try
            ' Only row 0 is read. BuyerId passes through Val, and the other fields are assigned
            ' raw.
            If HelpDT.Rows.Count <> 0 Then
                OrderNohelp.OrderNo = HelpDT.Rows(0).Item("OrderNo")
                OrderNohelp.OrderId = HelpDT.Rows(0).Item("OrderId")
                OrderNohelp.Style = HelpDT.Rows(0).Item("StyleNo")
                OrderNohelp.ArtNo = HelpDT.Rows(0).Item("ArtNo")
                OrderNohelp.IpoNo = HelpDT.Rows(0).Item("IpoNo")
                OrderNohelp.Buyer = HelpDT.Rows(0).Item("Buyer")
                OrderNohelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                OrderNohelp.ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Single-select order-reference lookup for receipts. The div argument is compared exactly with
    ''' "div", so the test is case-sensitive, and it decides whether Division or Season is the first
    ''' column.
    ''' </summary>
    Public Function orderRefForReceipthelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal div As String = "") As OrderType
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)
        ' With div = "div", Division is column 0 with width 150 and Season is column 1 with width
        ' 0. Any other value puts Season first with width 0 and Division second with width 150.
        ' Division therefore has a width in both layouts, and only the column order changes.
        If div = "div" Then
            StrColName(0) = "Division"
            StrColName(1) = "Season"
        Else
            StrColName(0) = "Season"
            StrColName(1) = "Division"
        End If

        StrColName(2) = "Division_Id"
        StrColName(3) = "F_SeasonId"
        StrColName(4) = "IpoNo"
        StrColName(5) = "F_CostNO"
        StrColName(6) = "GarmentType"
        StrColName(7) = "BuyerId"
        StrColName(8) = "OrderNo"
        StrColName(9) = "ModelNo"
        If div = "div" Then
            StrColCap(0) = "Division"
            StrColCap(1) = "Season"
        Else
            StrColCap(0) = "Season"
            StrColCap(1) = "Division"
        End If
        StrColCap(2) = "Division_Id"
        StrColCap(3) = "F_SeasonId"
        StrColCap(4) = "IpoNo"
        StrColCap(5) = "F_CostNO"
        StrColCap(6) = "GarmentType"
        StrColCap(7) = "BuyerId"
        StrColCap(8) = "OrderNo"
        StrColCap(9) = "ModelNo"
        If div = "div" Then
            StrColWidth(0) = 150
            StrColWidth(1) = 0
        Else
            StrColWidth(0) = 0
            StrColWidth(1) = 150
        End If
        StrColWidth(2) = 150
        StrColWidth(3) = 150
        StrColWidth(4) = 150
        StrColWidth(5) = 150
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        ' The two queries differ only in whether Division or Season comes first, matching the
        ' column arrays above. The left outer joins keep order headers that have no detail,
        ' division or season row.
        If div = "div" Then
            HelpQry = " Select Division,Season,Division_Id,F_SeasonId,oh.IpoNo, F_CostNO ,GarmentType, oh.BuyerId,OrderNo,ModelNo " _
                        & " from tblOrderHdr as oh left outer join tblOrderdtl as od on(oh.IpoNo=od.IpoNo) " _
                        & " left outer join tblDivMst as dm on (oh.Division_Id=dm.DivId)" _
                        & " left outer join tblSeasonMst as sm on (oh.F_SeasonId =sm.SeasonId)" _
                        & " where 1=1 " & StrCond
        Else
            HelpQry = " Select Season,Division,Division_Id,F_SeasonId,oh.IpoNo, F_CostNO ,GarmentType, oh.BuyerId,OrderNo,ModelNo " _
                       & " from tblOrderHdr as oh left outer join tblOrderdtl as od on(oh.IpoNo=od.IpoNo) " _
                       & " left outer join tblDivMst as dm on (oh.Division_Id=dm.DivId)" _
                       & " left outer join tblSeasonMst as sm on (oh.F_SeasonId =sm.SeasonId)" _
                       & " where 1=1 " & StrCond
        End If


        Dim RET As Boolean
        Dim Frmobj As frmHelp

        Frmobj = New frmHelp
        RET = Frmobj.PopulateControls(0, "Style Help", 1, Trim(StrDeftext), True)

        If RET = True Then
            Frmobj.ShowDialog()

        End If

        Try
            If HelpDT.Rows.Count <> 0 Then
                ' ToString on Division and Season turns a null from the outer joins into an empty
                ' string. GarmentType and BuyerId go through Val, and the remaining fields are
                ' assigned raw.
                orderRefForReceipthelp.Division = HelpDT.Rows(0).Item("Division").ToString()
                orderRefForReceipthelp.Season = HelpDT.Rows(0).Item("Season").ToString()
                orderRefForReceipthelp.Division_Id = HelpDT.Rows(0).Item("Division_Id")
                orderRefForReceipthelp.F_SeasonId = HelpDT.Rows(0).Item("F_SeasonId")
                orderRefForReceipthelp.IpoNo = HelpDT.Rows(0).Item("IpoNo")
                orderRefForReceipthelp.F_CostNO = HelpDT.Rows(0).Item("F_CostNO")
                orderRefForReceipthelp.GarmentType = Val(HelpDT.Rows(0).Item("GarmentType"))
                orderRefForReceipthelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                orderRefForReceipthelp.OrderNo = HelpDT.Rows(0).Item("OrderNo")
                orderRefForReceipthelp.ModelNo = HelpDT.Rows(0).Item("ModelNo")


                orderRefForReceipthelp.ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Single-select article-number lookup with one named column of width 450. It uses the same
    ''' joins as OrderNohelp and fills only ArtNo and ret in the returned OrderType.
    ''' </summary>
    Public Function Arthelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "") As OrderType
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "ArtNo"
        StrColCap(0) = "ArtNo"
        StrColWidth(0) = 450
        HelpQry = "Select Distinct OD.ArtNo From tblOrderDtl as OD, BuyAgent as BM ,tblorderHdr as OH where OD.BuyerId=BM.BuyerId and OD.ipono=OH.ipono " _
                    & StrCond & " Order by ArtNo"

        Dim RET As Boolean
        Dim Frmobj As frmHelp

        Frmobj = New frmHelp
        RET = Frmobj.PopulateControls(0, "Style Help", 1, Trim(StrDeftext), True)

        If RET = True Then
            Frmobj.ShowDialog()

        End If

        Try
            If HelpDT.Rows.Count <> 0 Then
                Arthelp.ArtNo = HelpDT.Rows(0).Item("ArtNo")
                Arthelp.ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Multi-select IPO lookup that totals order-detail quantity for each IPO, order number, style
    ''' and buyer. The selection comes back as parallel arrays.
    ''' </summary>
    Public Function TAIPOMultiHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False, Optional ByVal lngColIndex As Integer = 1) As TAIPONOMulti
        Dim Frmobj As frmHelpmulti
        Dim RET As Boolean
        ReDim StrColName(8)
        ReDim StrColCap(8)
        ReDim StrColWidth(8)

        ' The name here is the qualified "O.Ipono". The loop below reads this column by position 0
        ' rather than by name.
        StrColName(0) = "O.Ipono"
        StrColName(1) = "OrderNo"
        StrColName(2) = "Style"
        StrColName(3) = "Buyer"
        StrColName(4) = "ShipDDt"
        StrColName(5) = "OrderQty"
        StrColName(6) = "BuyerID"
        StrColName(7) = "OrderID"

        StrColCap(0) = "IpoNo"
        StrColCap(1) = "OrderNo"
        StrColCap(2) = "Style"
        StrColCap(3) = "Buyer"
        StrColCap(4) = "ShipDt"
        StrColCap(5) = "OrderQty"
        StrColCap(6) = "BuyerID"
        StrColCap(7) = "OrderID"

        StrColWidth(0) = 60
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 200
        StrColWidth(4) = 80
        StrColWidth(5) = 60
        StrColWidth(6) = 0
        StrColWidth(7) = 0


        ' StrCond is appended straight after the join conditions and before the buyer and status
        ' filters; all of them come before Group by. ShipDDt is the group's earliest ship date as
        ' dd/mm/yyyy text, and OrderQty is the group's total Qty.
        HelpQry = " Select O.Ipono,O.OrderNo,O.Style,B.Buyer,Convert(Varchar(10),Min(ShipDt),103) as ShipDDt, " _
            & " Sum(Qty) as OrderQty,B.BuyerId ,O.OrderId From tblOrderDtl as O,tblBuyerMst as B,tblOrderHdr as H " _
            & " where B.BuyerId=O.BuyerId and O.Ipono=H.Ipono " & StrCond

        If blnChkBuyerLog = True Then
            ' strBuyerIds must already be a bracketed list such as "(4,9)", because no parentheses
            ' are added here.
            HelpQry = HelpQry & " And O.BuyerId in " & Trim(gblUserDet.strBuyerIds)

            If gblUserDet.blnBuyerlog = True Then
                HelpQry = HelpQry & " And UserId =" & Val(gblUserDet.intUserId)
            End If
        End If

        If blnWithCancel = True Then
            HelpQry = HelpQry & " And Cancelled ='N'"
        End If

        If blnWithClose = True Then
            HelpQry = HelpQry & " And O.Closed ='N'"
        End If
        ' The Group by columns decide what one result row means. A column added to the SELECT
        ' without an aggregate must also be added here.
        HelpQry = HelpQry & " Group by O.Ipono,O.Style,B.BuyerId,B.Buyer,O.OrderNo,O.OrderId" _
                    & " Order by O.Ipono Desc"
        Frmobj = New frmHelpmulti

        If blnChkBuyerLog = True Then
            Frmobj.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then
                Frmobj.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            Frmobj.lblLog.Visible = False
        End If
        RET = Frmobj.PopulateControls(0, "IPO Selection", 1, Trim(StrDeftext))

        If RET = True Then
            Frmobj.ShowDialog()
        End If

        Dim n, i As Integer
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' n is the last index, so each array holds exactly one entry per returned row.
                n = HelpDT.Rows.Count - 1
                ReDim TAIPOMultiHelp.Ipono(n)
                ReDim TAIPOMultiHelp.OrderNo(n)
                ReDim TAIPOMultiHelp.Style(n)
                ReDim TAIPOMultiHelp.Buyer(n)
                ReDim TAIPOMultiHelp.ShipDt(n)
                ReDim TAIPOMultiHelp.OrderQty(n)
                ReDim TAIPOMultiHelp.BuyerID(n)
                ReDim TAIPOMultiHelp.OrderID(n)

                For i = 0 To n
                    ' Ipono is read positionally, so reordering the SELECT list changes which
                    ' value lands in it.
                    TAIPOMultiHelp.Ipono(i) = HelpDT.Rows(i).Item(0)
                    TAIPOMultiHelp.OrderNo(i) = HelpDT.Rows(i).Item("OrderNo")
                    TAIPOMultiHelp.Style(i) = HelpDT.Rows(i).Item("Style")
                    TAIPOMultiHelp.Buyer(i) = HelpDT.Rows(i).Item("Buyer")
                    TAIPOMultiHelp.ShipDt(i) = HelpDT.Rows(i).Item("ShipDDt")
                    TAIPOMultiHelp.OrderQty(i) = HelpDT.Rows(i).Item("OrderQty")
                    TAIPOMultiHelp.BuyerID(i) = HelpDT.Rows(i).Item("BuyerID")
                    TAIPOMultiHelp.OrderID(i) = HelpDT.Rows(i).Item("OrderID")
                Next
                TAIPOMultiHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Multi-select picker over active users that returns parallel arrays of ids, codes, names and
    ''' departments. FirstColumn is passed as the first PopulateControls argument, where most other
    ''' lookups pass 0. The caption defaults to "User Help".
    ''' </summary>
    Public Function AlertMsgTo(Optional ByVal strDefText As String = "", Optional ByVal StrHelpCap As String = "User Help", Optional ByVal FirstColumn As Long = 0) As AlterMsgSendTo
        Dim SelCol As Long = FirstColumn
        Dim Frmobj As frmHelpmulti
        Dim RET As Boolean

        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)

        StrColName(0) = "UserCode"
        StrColName(1) = "UserId"
        StrColName(2) = "UserName"
        StrColName(3) = "Dept"

        StrColCap(0) = "User Code"
        StrColCap(1) = "UserId"
        StrColCap(2) = "User Name"
        StrColCap(3) = "Department"

        StrColWidth(0) = 110
        StrColWidth(1) = 0
        StrColWidth(2) = 150
        StrColWidth(3) = 150

        ' Only users with Active = 'Y' are listed, sorted by name.
        HelpQry = " Select  UserCode,UserId,UserName,Dept From  " _
                & " Tblusermst Where Active = 'Y' order by  UserName Asc  "

        Frmobj = New frmHelpmulti
        RET = Frmobj.PopulateControls(SelCol, StrHelpCap, 1, Trim(strDefText))
        If RET = True Then Frmobj.ShowDialog()
        Dim i As Integer

        Try
            If HelpDT.Rows.Count <> 0 Then
                ' The four arrays are sized from the row count, so index i in each array describes
                ' the same user.
                ReDim AlertMsgTo.UserID(HelpDT.Rows.Count - 1)
                ReDim AlertMsgTo.UserCOde(HelpDT.Rows.Count - 1)
                ReDim AlertMsgTo.UserName(HelpDT.Rows.Count - 1)
                ReDim AlertMsgTo.Dept(HelpDT.Rows.Count - 1)
                For i = 0 To HelpDT.Rows.Count - 1
                    ' Ret is set inside the loop, so it is already True when the first row is
                    ' reached, before any field of that row is copied.
                    AlertMsgTo.Ret = True
                    ' Fields are read by position: 0 is UserCode, 1 is UserId, 2 is UserName and 3
                    ' is Dept, matching the SELECT order. Reordering the query changes this
                    ' mapping.
                    AlertMsgTo.UserID(i) = Val(HelpDT.Rows(i).Item(1))
                    AlertMsgTo.UserCOde(i) = Trim(HelpDT.Rows(i).Item(0))
                    AlertMsgTo.UserName(i) = Trim(HelpDT.Rows(i).Item(2))
                    AlertMsgTo.Dept(i) = Trim(HelpDT.Rows(i).Item(3))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Single-select alert lookup with the newest alert id first. It returns the chosen alert's id,
    ''' date, subject and message.
    ''' </summary>
    Public Function AlertNoHelp(Optional ByVal StrDefText As String = "") As AlertType
        Dim RET As Boolean
        Dim Frmobj As frmHelp
        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)

        StrColName(0) = "AltertId"
        StrColName(1) = "AlCrDt"
        StrColName(2) = "AlSubJ"
        StrColName(3) = "AlMsg"


        StrColCap(0) = "Altert No"
        StrColCap(1) = "AltertDt"
        StrColCap(2) = "Altert Subject"
        StrColCap(3) = "Altert Message"


        StrColWidth(0) = 80
        StrColWidth(1) = 75
        StrColWidth(2) = 130
        StrColWidth(3) = 0


        ' The creation date comes back as dd/mm/yyyy text (style 103). AlMsg has width 0 but is
        ' still read into AlertMsg.
        HelpQry = " Select AltertId, convert(varchar(10),AlCrDt,103) as AlCrDt,AlSubJ,AlMsg From  " _
                & " tblalertmsg Where 1=1 "

        HelpQry = HelpQry & " Order by AltertId desc"

        Frmobj = New frmHelp
        RET = Frmobj.PopulateControls(0, "AlertNo Help", 1, Trim(StrDefText), True)

        If RET = True Then Frmobj.ShowDialog()

        Try
            ' Unlike the other lookups, this one sets Ret to False explicitly when nothing is
            ' returned.
            If HelpDT.Rows.Count <> 0 Then
                AlertNoHelp.Ret = True
                ' Fields are read by position and follow the SELECT order; the id goes through Val
                ' and the text fields are trimmed.
                AlertNoHelp.AlertId = Val(HelpDT.Rows(0).Item(0))
                AlertNoHelp.AlCrDt = Trim(HelpDT.Rows(0).Item(1))
                AlertNoHelp.AlertSubj = Trim(HelpDT.Rows(0).Item(2))
                AlertNoHelp.AlertMsg = Trim(HelpDT.Rows(0).Item(3))
            Else
                AlertNoHelp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Single-select IPO lookup over QryBookedOrders. lngColIndex (default 1) is forwarded as the
    ''' first PopulateControls argument.
    ''' </summary>
    Public Function IPONOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False, Optional ByVal lngColIndex As Integer = 1) As IPO
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)

        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "Company"
        StrColName(4) = "CompanyId"
        StrColName(5) = "Buyer"
        StrColName(6) = "Style"
        StrColName(7) = "Garment"
        StrColName(8) = "Qty"
        StrColName(9) = "BuyerId"


        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNo"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Company"
        StrColCap(4) = "CompanyId"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "Style"
        StrColCap(7) = "Garment"
        StrColCap(8) = "Qty"
        StrColCap(9) = "BuyerId"


        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 0


        ' StrCond is appended straight after "Where 1 = 1", so it must start with " And". It is
        ' followed by the newest-first ordering.
        HelpQry = " select OrderId,IpoNo,Orderno,Company,CompanyId,Buyer,Style,Garment,Qty,BuyerId  from QryBookedOrders  Where 1 = 1 " & StrCond

        HelpQry = HelpQry & " Order by Ipono Desc"

        Dim Frmobj As frmHelp
        Dim RET As Boolean

        Frmobj = New frmHelp
        RET = Frmobj.PopulateControls(lngColIndex, "IPONo Selection", 1, Trim(StrDeftext), True)

        If RET = True Then
            Frmobj.ShowDialog()
        End If

        Try
            If HelpDT.Rows.Count <> 0 Then
                ' CInt and CDbl raise an exception on a value they cannot convert, such as DBNull.
                ' The exception is caught and shown, and Ret stays unset.
                IPONOHelp.Orderid = CInt(HelpDT.Rows(0).Item("OrderId"))
                IPONOHelp.Ipono = CInt(HelpDT.Rows(0).Item("IpoNo"))
                IPONOHelp.OrderNo = CStr(HelpDT.Rows(0).Item("Orderno"))
                IPONOHelp.Company = CStr(HelpDT.Rows(0).Item("Company"))
                IPONOHelp.CompanyId = CInt(HelpDT.Rows(0).Item("CompanyId"))
                IPONOHelp.Buyer = CStr(HelpDT.Rows(0).Item("Buyer"))
                IPONOHelp.Style = CStr(HelpDT.Rows(0).Item("Style"))
                IPONOHelp.Garment = CStr(HelpDT.Rows(0).Item("Garment"))
                IPONOHelp.Qty = CDbl(HelpDT.Rows(0).Item("Qty"))
                IPONOHelp.BuyerID = CInt(HelpDT.Rows(0).Item("BuyerId"))
                IPONOHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
