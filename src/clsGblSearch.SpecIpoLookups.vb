' Each public function here opens the shared lookup dialog over one query and copies the first row
' the dialog leaves in the shared HelpDT into a typed result. Every call follows the same order:
' resize and fill the shared StrColName, StrColCap and StrColWidth arrays, build HelpQry, create
' frmHelp, and show it only when PopulateControls returns True. PopulateControls receives no query
' or column list as arguments, so these shared values must be set before it is called. Ret is set
' to True only inside the branch where HelpDT has at least one row. Any exception while reading is
' shown in a message box, and the function returns with whatever fields were filled so far.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Color
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports System
Imports Microsoft.Office.Interop
Imports ADODB


Imports System.Web.UI.WebControls
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Lets the user pick one track from tblTrackMst sorted by name, with strDefText passed on
    ''' trimmed as the dialog's starting text.
    ''' </summary>
    Public Function TrackMaster(Optional ByVal strDefText As String = "") As TrackNames

        ' Both arrays use indexes 0 to 1, one slot per column in the same order as the SELECT,
        ' because the result is read back by position.
        ReDim StrColName(1), StrColCap(1), StrColWidth(1)
        StrColName(0) = "TrackId"
        StrColName(1) = "Trackname"

        StrColCap(0) = "Track Id"
        StrColCap(1) = "TrackName"

        ' TrackId gets width 0 and TrackName gets all 520, the same zero-width pattern the other
        ' lookups here use for id columns.
        StrColWidth(0) = 0
        StrColWidth(1) = 520

        Dim strCond As String
        HelpQry = " Select TrackId, TrackName From  tblTrackMst  " & strCond & " Order by TrackName "
        Dim frmHelp As New frmHelp
        ' HelpDT is read whether or not the dialog was shown.
        If frmHelp.PopulateControls(1, "Track Master", 1, Trim(strDefText), True) = True Then frmHelp.ShowDialog()


        Try
            If HelpDT.Rows.Count <> 0 Then
                TrackMaster.Ret = True
                ' Val reads leading digits and gives 0 for text with none, so "12abc" becomes 12
                ' and "abc" becomes 0.
                TrackMaster.TrackId = Val(HelpDT.Rows(0).Item(0))
                TrackMaster.TrackName = Trim(HelpDT.Rows(0).Item(1))
            End If
        Catch ex As Exception
            ' For example, a HelpDT of Nothing raises here, and the caller gets a result whose Ret
            ' was never set to True.
            MsgBox(ex.ToString)
            Exit Function
        End Try
    End Function


    ''' <summary>
    ''' Picks one country-level order from QryCountryOrders, optionally limited to the user's
    ''' buyers, to rows not cancelled, and to rows not closed, plus any raw condition the caller
    ''' supplies.
    ''' </summary>
    Public Function CountryIpoHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerlog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False) As CountryIPONO

        ' There are 19 columns, indexes 0 to 18, and they must stay in step with the SELECT list
        ' because the result is read by position.
        ReDim StrColName(18), StrColCap(18), StrColWidth(18)
        StrColName(0) = "OrderId"
        StrColName(1) = "Ipono"
        StrColName(2) = "OrderNo"
        StrColName(3) = "Style"
        StrColName(4) = "Country"
        StrColName(5) = "Dest"
        StrColName(6) = "OrderQty"
        StrColName(7) = "OrderSlno"
        StrColName(8) = "ConSlno"
        StrColName(9) = "DelDt"
        StrColName(10) = "ArtNo"
        StrColName(11) = "Season"
        StrColName(12) = "Garment"
        StrColName(13) = "Buyer"
        StrColName(14) = "Company"
        StrColName(15) = "BuyerId"
        StrColName(16) = "CompanyId"
        StrColName(17) = "CountryId"
        StrColName(18) = "Rate"

        StrColCap(0) = "OrderId"
        StrColCap(1) = "IpoNO"
        StrColCap(2) = "OrderNo"
        StrColCap(3) = "Style"
        StrColCap(4) = "Country"
        StrColCap(5) = "Destination"
        StrColCap(6) = "OrderQty"
        StrColCap(7) = "OrderSlno"
        StrColCap(8) = "ConSlno"
        StrColCap(9) = "Del.Dt"
        StrColCap(10) = "ArtNo"
        StrColCap(11) = "Season"
        StrColCap(12) = "Garment"
        StrColCap(13) = "Buyer"
        StrColCap(14) = "Company"
        StrColCap(15) = "BuyerId"
        StrColCap(16) = "CompanyId"
        StrColCap(17) = "CountryId"
        StrColCap(18) = "Rate"
        ' OrderId, OrderSlno, ConSlno, BuyerId, CompanyId, CountryId and Rate get width 0, yet
        ' they are still selected so they can be returned.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 120
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 80
        StrColWidth(10) = 80
        StrColWidth(11) = 80
        StrColWidth(12) = 80
        StrColWidth(13) = 80
        StrColWidth(14) = 80
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        ' Style 103 converts DelDt to dd/mm/yyyy text, so DelDt comes back as a string. The "Where
        ' 1=1" lets every later filter start with " And ".
        HelpQry = "Select OrderId,Ipono,OrderNo,Style,Country,Dest,OrderQty, " & _
                 " OrderSlno,ConSlno,Convert(Varchar(10),DelDt,103) as DelDt,ArtNo,Season,Garment,Buyer,Company,BuyerId,CompanyId,CountryId,Rate From " & _
                  " QryCountryOrders Where 1=1 "
        ' strBuyerIds is pasted directly after "in", so it must already hold a bracketed list such
        ' as "(3,7)".
        If blnChkBuyerlog Then
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
        End If
        If blnWithCancel Then HelpQry = HelpQry & " And Cancelled ='N'"
        If blnWithClose Then HelpQry = HelpQry & " And Closed ='N'"
        ' StrCond is appended as given, so it must begin with its own " And ".
        If Len(StrCond) > 0 Then HelpQry = HelpQry & StrCond
        ' The ordering is added after all the filters so it stays the final clause, with the
        ' newest OrderId listed first.
        HelpQry = HelpQry & " Order by OrderId Desc"
        Dim frmHelp As New frmHelp
        If frmHelp.PopulateControls(1, "Ipo Selection", 1, StrDefText, True) = True Then frmHelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                CountryIpoHelp.Ret = True
                CountryIpoHelp.Orderid = Val(HelpDT.Rows(0).Item(0))
                ' Ipono, quantity, serial numbers, ids and Rate go through Val, and the text
                ' columns go through Trim.
                CountryIpoHelp.Ipono = Val(HelpDT.Rows(0).Item(1))
                CountryIpoHelp.OrderNo = Trim(HelpDT.Rows(0).Item(2))
                CountryIpoHelp.Style = Trim(HelpDT.Rows(0).Item(3))
                CountryIpoHelp.country = Trim(HelpDT.Rows(0).Item(4))
                CountryIpoHelp.Dest = Trim(HelpDT.Rows(0).Item(5))
                CountryIpoHelp.Qty = Val(HelpDT.Rows(0).Item(6))
                CountryIpoHelp.OrderSlno = Val(HelpDT.Rows(0).Item(7))
                CountryIpoHelp.ConSlno = Val(HelpDT.Rows(0).Item(8))
                CountryIpoHelp.DelDt = Trim(HelpDT.Rows(0).Item(9))
                CountryIpoHelp.Article = Trim(HelpDT.Rows(0).Item(10))
                CountryIpoHelp.Season = Trim(HelpDT.Rows(0).Item(11))
                CountryIpoHelp.Garment = Trim(HelpDT.Rows(0).Item(12))
                CountryIpoHelp.Buyer = Trim(HelpDT.Rows(0).Item(13))
                CountryIpoHelp.Company = Trim(HelpDT.Rows(0).Item(14))
                CountryIpoHelp.BuyerID = Val(HelpDT.Rows(0).Item(15))
                CountryIpoHelp.CompanyID = Val(HelpDT.Rows(0).Item(16))
                CountryIpoHelp.CountryID = Val(HelpDT.Rows(0).Item(17))
                CountryIpoHelp.Rate = Val(HelpDT.Rows(0).Item(18))
            Else
                ' Only this lookup sets Ret to False explicitly when no row comes back.
                CountryIpoHelp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Ipo Selection")
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Picks one booked order that has rows in tblFabSpec. Distinct collapses the repeats the join
    ''' would produce when one order has several spec rows.
    ''' </summary>
    Public Function SpecIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO


        ' There are 11 columns, indexes 0 to 10. Unlike the lookups above, this one reads its
        ' result by column name.
        ReDim StrColName(10), StrColCap(10), StrColWidth(10)
        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "Style"
        StrColName(4) = "ArtNo"
        StrColName(5) = "Buyer"
        StrColName(6) = "Company"
        StrColName(7) = "CompanyID"
        StrColName(8) = "BuyerID"
        StrColName(9) = "Country"
        StrColName(10) = "CountryID"

        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNO"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Style"
        StrColCap(4) = "Article. No"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "Company"
        StrColCap(7) = "CompanyID"
        StrColCap(8) = "BuyerID"
        StrColCap(9) = "Country"
        StrColCap(10) = "CountryID"
        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80

        ' If the caller's condition mentions buyerid, the Buyer column gets width 0. For example,
        ' " And Q.BuyerId=4" lowercases to text containing "buyerid", so width 5 becomes 0.
        If InStr(VB.LCase(StrCond), "buyerid", CompareMethod.Text) > 0 Then
            StrColWidth(5) = 0
        Else : StrColWidth(5) = 80
        End If
        ' The same test on "companyid" sets the width of the Company column.
        If InStr(VB.LCase(StrCond), "companyid", CompareMethod.Text) > 0 Then
            StrColWidth(6) = 0
        Else : StrColWidth(6) = 80
        End If
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        ' StrCond is placed between the join condition and the ORDER BY, so it must start with "
        ' And ". CompanyId and BuyerId are left unqualified here, while the other columns use Q.
        HelpQry = " Select Distinct Q.Orderid,Q.Ipono,Q.Orderno,Q.Style,Q.ArtNo, Q.Buyer, Q.Company, CompanyId, BuyerId,Q.Country,Q.CountryID  From QryBookedOrders Q,tblFabSpec S Where S.OrderID=Q.OrderID " & StrCond & " Order by Q.IPoNo Desc "

        Dim frmHelp As New frmHelp
        If frmHelp.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True) = True Then frmHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Values are assigned without Val or Trim. A DBNull in any of these columns throws
                ' on conversion and goes to the Catch before Ret is set.
                SpecIPOHelp.Orderid = HelpDT.Rows(0).Item("Orderid")
                SpecIPOHelp.Ipono = HelpDT.Rows(0).Item("Ipono")
                SpecIPOHelp.OrderNo = HelpDT.Rows(0).Item("Orderno")
                SpecIPOHelp.Style = HelpDT.Rows(0).Item("Style")
                SpecIPOHelp.Article = HelpDT.Rows(0).Item("Artno")
                SpecIPOHelp.Buyer = HelpDT.Rows(0).Item("Buyer")
                SpecIPOHelp.Company = HelpDT.Rows(0).Item("Company")
                SpecIPOHelp.CompanyID = HelpDT.Rows(0).Item("CompanyID")
                SpecIPOHelp.BuyerID = HelpDT.Rows(0).Item("BuyerID")
                SpecIPOHelp.country = HelpDT.Rows(0).Item("Country")
                SpecIPOHelp.CountryID = HelpDT.Rows(0).Item("CountryID")
                ' Ret is set last, so it is True only when every field above was assigned without
                ' error.
                SpecIPOHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try
    End Function


    ''' <summary>
    ''' Works like SpecIPOHelp, except the join is against tblTrimSpec, so only orders with trim
    ''' spec rows are listed.
    ''' </summary>
    Public Function SpecTrimIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO


        ReDim StrColName(10), StrColCap(10), StrColWidth(10)
        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "Style"
        StrColName(4) = "ArtNo"
        StrColName(5) = "Buyer"
        StrColName(6) = "Company"
        StrColName(7) = "CompanyID"
        StrColName(8) = "BuyerID"
        StrColName(9) = "Country"
        StrColName(10) = "CountryID"

        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNO"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Style"
        StrColCap(4) = "Article. No"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "Company"
        StrColCap(7) = "CompanyID"
        StrColCap(8) = "BuyerID"
        StrColCap(9) = "Country"
        StrColCap(10) = "CountryID"
        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        If InStr(VB.LCase(StrCond), "buyerid", CompareMethod.Text) > 0 Then
            StrColWidth(5) = 0
        Else : StrColWidth(5) = 80
        End If
        ' This test looks for "company" instead of "companyid" and compares in binary mode.
        ' Because StrCond is lowercased first, any mention of company, including "companyid",
        ' gives the Company column width 0.
        If InStr(VB.LCase(StrCond), "company", CompareMethod.Binary) > 0 Then
            StrColWidth(6) = 0
        Else : StrColWidth(6) = 80
        End If
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        ' Apart from the spec table, this query text matches the one in SpecIPOHelp, so column
        ' changes need to be made in both.
        HelpQry = " Select Distinct Q.Orderid,Q.Ipono,Q.Orderno,Q.Style,Q.ArtNo, Q.Buyer, Q.Company, CompanyId, BuyerId,Q.Country,Q.CountryID  From QryBookedOrders Q,tblTrimSpec S Where S.OrderID=Q.OrderID " & StrCond & " Order by Q.IPoNo Desc "

        Dim frmHelp As New frmHelp
        If frmHelp.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True) = True Then frmHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                SpecTrimIPOHelp.Orderid = HelpDT.Rows(0).Item("Orderid")
                SpecTrimIPOHelp.Ipono = HelpDT.Rows(0).Item("Ipono")
                SpecTrimIPOHelp.OrderNo = HelpDT.Rows(0).Item("Orderno")
                SpecTrimIPOHelp.Style = HelpDT.Rows(0).Item("Style")
                SpecTrimIPOHelp.Article = HelpDT.Rows(0).Item("Artno")
                SpecTrimIPOHelp.Buyer = HelpDT.Rows(0).Item("Buyer")
                SpecTrimIPOHelp.Company = HelpDT.Rows(0).Item("Company")
                SpecTrimIPOHelp.CompanyID = HelpDT.Rows(0).Item("CompanyID")
                SpecTrimIPOHelp.BuyerID = HelpDT.Rows(0).Item("BuyerID")
                SpecTrimIPOHelp.country = HelpDT.Rows(0).Item("Country")
                SpecTrimIPOHelp.CountryID = HelpDT.Rows(0).Item("CountryID")
                SpecTrimIPOHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Picks one entry from tblppmst, sorted by Type, with any extra " And ..." condition from the
    ''' caller.
    ''' </summary>
    Public Function PPMHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As PPMType

        ReDim StrColName(2), StrColCap(2), StrColWidth(2)
        StrColName(0) = "PPId"
        StrColName(1) = "PPDesc"
        StrColName(2) = "Type"
        StrColCap(0) = "PPId"
        StrColCap(1) = "Description"
        StrColCap(2) = "Type"
        StrColWidth(0) = 0
        StrColWidth(1) = 200
        StrColWidth(2) = 200
        ' The "Where 1=1" lets StrCond start with " And " even when it is the only filter.
        HelpQry = "select PPId,PPDesc,Type from tblppmst where 1=1 " & StrCond & " order by Type "
        Dim frmHelp As New frmHelp
        If frmHelp.PopulateControls(1, "PPM Selection", 1, Trim(StrDeftext), True) = True Then frmHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' The fields are read by name without conversion, so a DBNull here also ends up in
                ' the Catch.
                PPMHelp.PPId = HelpDT.Rows(0).Item("PPId")
                PPMHelp.PPDesc = HelpDT.Rows(0).Item("PPDesc")
                PPMHelp.Type = HelpDT.Rows(0).Item("Type")
                PPMHelp.Ret = True
            End If
        Catch ex As Exception
            ' Unlike the other lookups, this one shows only the exception message, not the full
            ' ToString text.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Function
        End Try

    End Function


End Class
