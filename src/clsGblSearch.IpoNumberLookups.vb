Imports System.Data.SqlClient
Partial Public Class clsGblSearch
		'################## IPONO help ################################################
    Public Function IPONOHelp(ByVal strDefText As String, ByVal CompId As Integer) As IPOs
        Dim f As frmHelp
        ' Entry i of StrColName, StrColCap and StrColWidth describes the same grid column, so all
        ' three are sized 0 to 5 together. OrderID and BuyerId get width 0 but are still copied
        ' out of HelpDT below.
        ReDim StrColName(5), StrColCap(5), StrColWidth(5)
        Dim strCond As String
        StrColName(0) = "D.IPONO" : StrColName(1) = "IPODt" : StrColName(2) = "OrderNo" : StrColName(3) = "OrderID" : StrColName(4) = "D.Buyer" : StrColName(5) = "BuyerId"
        StrColCap(0) = "IPO NO" : StrColCap(1) = "JOB Date" : StrColCap(2) = "Order No" : StrColCap(3) = "Order Id" : StrColCap(4) = "Buyer" : StrColCap(5) = "Buyer Id"
        StrColWidth(0) = 100 : StrColWidth(1) = 100 : StrColWidth(2) = 100 : StrColWidth(3) = 0 : StrColWidth(4) = 320 : StrColWidth(5) = 0

        ' CompId is an Integer, so it is concatenated without quotes. tblOrderDtl is joined on
        ' IPONO and the query has no Distinct, so an IPO with several detail rows is listed once
        ' per detail row, each with its own OrderNo.
        strCond = " Where M.IPONO=D.IPONO and M.BuyerId=B.BuyerId and M.CompanyId = " & CompId

        ' Style 103 with char(10) gives exactly the ten characters of dd/mm/yyyy, so IPODate comes
        ' back as text rather than a date value.
        HelpQry = " Select M.IPONO,convert(char(10),M.IPODt,103),D.OrderNo,D.OrderId,B.Buyer,B.BUyerId " & _
                        "From  tblOrderHdr M, tblOrderDtl D, tblBuyerMst B   " & strCond & _
                        " Order by M.IPONO Desc "

        f = New frmHelp
        ' The arrays and HelpQry must already hold this lookup's columns and query before
        ' PopulateControls runs. HelpDT is read below whether or not the dialog was shown.
        If f.PopulateControls(0, "Buyer Orders", 1, Trim(strDefText), True) Then f.ShowDialog()

        Try
            ' Only row 0 is read. Ret is set True only when HelpDT has at least one row, so a
            ' caller should test Ret before using the other fields.
            If HelpDT.Rows.Count <> 0 Then
                IPONOHelp.Ret = True
                ' Val takes the leading number of the text, so "1024" gives 1024 and text that
                ' does not start with a digit gives 0.
                IPONOHelp.IPONO = Val(HelpDT.Rows(0).Item(0))
                ' Unlike the other text fields, the date text is assigned without Trim.
                IPONOHelp.IPODate = HelpDT.Rows(0).Item(1)
                IPONOHelp.OrderNo = Trim(HelpDT.Rows(0).Item(2))
                IPONOHelp.OrderId = Val(HelpDT.Rows(0).Item(3))
                IPONOHelp.Buyer = Trim(HelpDT.Rows(0).Item(4))
                IPONOHelp.BuyerId = Trim(HelpDT.Rows(0).Item(5))
            End If
        Catch ex As Exception
            ' Fields assigned before the failing read keep their values. Only Ret is set back to
            ' False.
            IPONOHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Same dialog flow as IPONOHelp, over a wider header query. The fields are read back by
    ''' position, so the SELECT order, the StrColName order and the Item indexes below must all
    ''' change together.
    ''' </summary>
    Public Function IPONOHelpOnly(ByVal strDefText As String, Optional ByVal strCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False, Optional ByVal searchby As Long = 0) As IPOsOnly
        Dim f As frmHelp
        ReDim StrColName(24), StrColCap(24), StrColWidth(24)

        StrColName(0) = "M.IPONO" : StrColName(1) = "IPODt" : StrColName(2) = "PckDt" : StrColName(3) = "M.StyleNo" : StrColName(4) = "Fabric" : StrColName(5) = "Garment" : StrColName(6) = "Season" : StrColName(7) = "B.Buyer" : StrColName(8) = "B.BuyerId" : StrColName(9) = "TotalQty" : StrColName(10) = "CompanyId" : StrColName(11) = "Company" : StrColName(12) = "GarmentID" : StrColName(13) = "SeasonID" : StrColName(14) = "Q.F_SampleNo" : StrColName(15) = "Q.SampleSNo" : StrColName(16) = "Q.CostNo" : StrColName(17) = "Q.CostsNo" : StrColName(18) = "DivisionID" : StrColName(19) = "Division" : StrColName(20) = "Merchandiser" : StrColName(21) = "GBuyerId" : StrColName(22) = "BuyerGrp" : StrColName(23) = "Sample"
        StrColCap(0) = "Ipo No" : StrColCap(1) = "Ipo Date" : StrColCap(2) = "Pack Recd Dt" : StrColCap(3) = "style" : StrColCap(4) = "Fabric" : StrColCap(5) = "Garment" : StrColCap(6) = "Season" : StrColCap(7) = "Buyer" : StrColCap(8) = "BuyId" : StrColCap(9) = "TotalQty" : StrColCap(10) = "CompanyId" : StrColCap(11) = "Company" : StrColCap(12) = "GarmentID" : StrColCap(13) = "SeasonID" : StrColCap(14) = "F_SampleNo" : StrColCap(15) = "SampleNo" : StrColCap(16) = "CostNo" : StrColCap(17) = "CostNo" : StrColCap(18) = "DivisionID" : StrColCap(19) = "Division" : StrColCap(20) = "Merchandiser" : StrColCap(21) = "GBuyerId" : StrColCap(22) = "BuyerGrp" : StrColCap(23) = "Sample"
        StrColWidth(0) = 80 : StrColWidth(1) = 100 : StrColWidth(2) = 100 : StrColWidth(3) = 100 : StrColWidth(4) = 100 : StrColWidth(5) = 100 : StrColWidth(6) = 100 : StrColWidth(7) = 180 : StrColWidth(8) = 0 : StrColWidth(9) = 100 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 80 : StrColWidth(16) = 0 : StrColWidth(17) = 80 : StrColWidth(18) = 50 : StrColWidth(19) = 0 : StrColWidth(20) = 0 : StrColWidth(21) = 0 : StrColWidth(22) = 0 : StrColWidth(23) = 0


        ' tblSalesCountryMst (SC) has no join condition here, so each order row repeats once per
        ' SC row, and once per detail row through O. Distinct folds these repeats back to one row
        ' per distinct column set. Column 18 is m.Division_ID and column 19 is Division.
        HelpQry = " Select Distinct M.IPONO,convert(char(10),M.IPODt,103) as IpoDt,Convert(char(10),M.PckDt,103) as PckDt, " & _
            " M.StyleNo,M.Fabric,G.Garment,S.Season,B.Buyer,M.BuyerId,M.TotalQty,C.CompanyId,C.Company, " & _
            " M.F_GarmentId as GarmentID,M.F_Seasonid as SeasonID,Q.F_SampleNo,Q.SampleSNo,Q.CostNo,Q.CostsNo,m.Division_ID,Division,Merchandiser,b.GBuyerId,bgm.Buyer as BuyerGrp,m.Sample " & _
            " From  tblOrderHdr M,tblBuyerMst B,tblcompanymst C,tblGarmentMst as G,tblSeasonMst as S, " & _
            " tblOrderDtl as O,qryBookedOrderHeader Q,tblSalesCountryMst as SC,tblBuyerMst as BGM" & _
            " Where M.Ipono=O.Ipono and M.F_GarmentId=G.GarmentId and  " & _
            " M.F_Seasonid=S.Seasonid and M.BuyerId=B.BuyerId and M.CompanyId = C.CompanyId And  " & _
            " Q.Ipono=O.Ipono And Q.Ipono=M.IPono and Bgm.BuyerId=B.BuyerId "

        ' Passing True excludes cancelled detail rows. The flag adds a filter rather than
        ' including cancelled ones.
        If blnWithCancel Then HelpQry = HelpQry & " And O.Cancelled ='N'"
        ' As with blnWithCancel, True keeps only detail rows with Closed = 'N'.
        If blnWithClose Then HelpQry = HelpQry & " And O.Closed ='N'"
        ' strCond is appended after the fixed joins as it is, so it must begin with " And" and may
        ' use the aliases in the FROM list. A blank or all-space value adds nothing.
        If Len(Trim(strCond)) > 0 Then HelpQry = HelpQry & strCond
        If blnChkBuyerLog Then
            ' strBuyerIds follows "in" directly, so it must already be a bracketed list such as
            ' "(3,7)". Those IDs become B.BuyerId IN (3,7).
            HelpQry = HelpQry & " And B.BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then
                ' Val turns the user ID into a number before it is concatenated, so only digits
                ' reach the SQL.
                HelpQry = HelpQry & " And M.UserId =" & Val(gblUserDet.intUserId)
            End If
        End If
        ' Descending order puts the highest IPO number first.
        HelpQry = HelpQry & " Order by M.IPONO Desc"
        f = New frmHelp
        ' The log label is shown only when the buyer filter is applied. Its text is changed only
        ' when the per-user filter is also on; otherwise it keeps its existing text.
        If blnChkBuyerLog Then
            f.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then
                f.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            f.lblLog.Visible = False
        End If
        ' searchby is passed through as the first argument. Unlike IPONOHelp, strDefText is passed
        ' untrimmed.
        If f.PopulateControls(searchby, "IPONO Help", 1, strDefText, True) Then f.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                IPONOHelpOnly.Ret = True
                IPONOHelpOnly.IPONO = Val(HelpDT.Rows(0).Item(0))
                ' Column 2 (PckDt) is selected and shown but is not copied into the result.
                IPONOHelpOnly.IPODate = Trim(HelpDT.Rows(0).Item(1))
                IPONOHelpOnly.StyleNo = Trim(HelpDT.Rows(0).Item(3))
                IPONOHelpOnly.Fabric = Trim(HelpDT.Rows(0).Item(4))
                ' GarmentID, SeasonID, BuyerId, Company and CompanyID are assigned as raw values,
                ' without Val or Trim.
                IPONOHelpOnly.GarmentID = HelpDT.Rows(0).Item(12)
                IPONOHelpOnly.Garment = Trim(HelpDT.Rows(0).Item(5))
                IPONOHelpOnly.SeasonID = HelpDT.Rows(0).Item(13)
                IPONOHelpOnly.Season = Trim(HelpDT.Rows(0).Item(6))
                IPONOHelpOnly.Buyer = Trim(HelpDT.Rows(0).Item(7))
                IPONOHelpOnly.BuyerId = HelpDT.Rows(0).Item(8)
                IPONOHelpOnly.Company = HelpDT.Rows(0).Item(11)
                IPONOHelpOnly.CompanyID = HelpDT.Rows(0).Item(10)
                IPONOHelpOnly.TotalQty = Val(HelpDT.Rows(0).Item(9))

                IPONOHelpOnly.SampleNo = Val(HelpDT.Rows(0).Item(14))
                IPONOHelpOnly.SamplesNo = Val(HelpDT.Rows(0).Item(15))
                IPONOHelpOnly.CostNo = Val(HelpDT.Rows(0).Item(16))
                IPONOHelpOnly.CostSno = Val(HelpDT.Rows(0).Item(17))
                ' JWPNo, Department and DeptId are not in this query. They are given blank or zero
                ' values so the result never carries values left from another source.
                IPONOHelpOnly.JWPNo = ""
                IPONOHelpOnly.Department = ""
                IPONOHelpOnly.DeptId = 0
                IPONOHelpOnly.Division = Trim(HelpDT.Rows(0).Item(19))
                IPONOHelpOnly.DivisionId = Val(HelpDT.Rows(0).Item(18))
                ' userName is filled from the Merchandiser column.
                IPONOHelpOnly.userName = Trim(HelpDT.Rows(0).Item(20))
                ' buyerGrpId comes from b.GBuyerId (index 21), while BuyerGrp comes from the
                ' second buyer-table alias (index 22).
                IPONOHelpOnly.buyerGrpId = Val(HelpDT.Rows(0).Item(21))
                IPONOHelpOnly.BuyerGrp = Trim(HelpDT.Rows(0).Item(22))
                IPONOHelpOnly.sample = Trim(HelpDT.Rows(0).Item(23))
            End If
        Catch ex As Exception
            IPONOHelpOnly.Ret = False
            ' Only the message is shown here, where IPONOHelp shows the full exception text.
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Same filters, joins and result fields as IPONOHelpOnly. StyleNo and Fabric now come first
    ''' and IPONO third, so every positional read below uses the shifted indexes.
    ''' </summary>
    Public Function IPONOHelpOnlyForFabReceipt(ByVal strDefText As String, Optional ByVal strCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False, Optional ByVal searchby As Long = 0) As IPOsOnly
        Dim f As frmHelp
        ReDim StrColName(24), StrColCap(24), StrColWidth(24)

        StrColName(0) = "M.StyleNo" : StrColName(1) = "Fabric" : StrColName(2) = "M.IPONO" : StrColName(3) = "IPODt" : StrColName(4) = "PckDt" : StrColName(5) = "Garment" : StrColName(6) = "Season" : StrColName(7) = "B.Buyer" : StrColName(8) = "B.BuyerId" : StrColName(9) = "TotalQty" : StrColName(10) = "CompanyId" : StrColName(11) = "Company" : StrColName(12) = "GarmentID" : StrColName(13) = "SeasonID" : StrColName(14) = "Q.F_SampleNo" : StrColName(15) = "Q.SampleSNo" : StrColName(16) = "Q.CostNo" : StrColName(17) = "Q.CostsNo" : StrColName(18) = "DivisionID" : StrColName(19) = "Division" : StrColName(20) = "Merchandiser" : StrColName(21) = "GBuyerId" : StrColName(22) = "BuyerGrp" : StrColName(23) = "Sample"
        StrColCap(0) = "style" : StrColCap(1) = "Fabric" : StrColCap(2) = "Ipo No" : StrColCap(3) = "Ipo Date" : StrColCap(4) = "Pack Recd Dt" : StrColCap(5) = "Garment" : StrColCap(6) = "Season" : StrColCap(7) = "Buyer" : StrColCap(8) = "BuyId" : StrColCap(9) = "TotalQty" : StrColCap(10) = "CompanyId" : StrColCap(11) = "Company" : StrColCap(12) = "GarmentID" : StrColCap(13) = "SeasonID" : StrColCap(14) = "F_SampleNo" : StrColCap(15) = "SampleNo" : StrColCap(16) = "CostNo" : StrColCap(17) = "CostNo" : StrColCap(18) = "DivisionID" : StrColCap(19) = "Division" : StrColCap(20) = "Merchandiser" : StrColCap(21) = "GBuyerId" : StrColCap(22) = "BuyerGrp" : StrColCap(23) = "Sample"
        ' Compared with IPONOHelpOnly, this grid hides Pack Recd Dt, TotalQty, SampleNo and
        ' CostNo, and shows Division (index 19) instead of DivisionID.
        StrColWidth(0) = 130 : StrColWidth(1) = 100 : StrColWidth(2) = 100 : StrColWidth(3) = 80 : StrColWidth(4) = 0 : StrColWidth(5) = 100 : StrColWidth(6) = 100 : StrColWidth(7) = 180 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 0 : StrColWidth(19) = 50 : StrColWidth(20) = 0 : StrColWidth(21) = 0 : StrColWidth(22) = 0 : StrColWidth(23) = 0

        ' The column order here must match StrColName above and the Item indexes below: 0 StyleNo,
        ' 1 Fabric, 2 IPONO, 3 IpoDt, and from index 5 on the same order as in IPONOHelpOnly.
        HelpQry = " Select Distinct M.StyleNo,M.Fabric, M.IPONO,convert(char(10),M.IPODt,103) as IpoDt,Convert(char(10),M.PckDt,103) as PckDt, " & _
            " G.Garment,S.Season,B.Buyer,M.BuyerId,M.TotalQty,C.CompanyId,C.Company, " & _
            " M.F_GarmentId as GarmentID,M.F_Seasonid as SeasonID,Q.F_SampleNo,Q.SampleSNo,Q.CostNo,Q.CostsNo,m.Division_ID,Division,Merchandiser,b.GBuyerId,bgm.Buyer as BuyerGrp,m.Sample " & _
            " From  tblOrderHdr M,tblBuyerMst B,tblcompanymst C,tblGarmentMst as G,tblSeasonMst as S, " & _
            " tblOrderDtl as O,qryBookedOrderHeader Q,tblSalesCountryMst as SC,tblBuyerMst as BGM" & _
            " Where M.Ipono=O.Ipono and M.F_GarmentId=G.GarmentId and  " & _
            " M.F_Seasonid=S.Seasonid and M.BuyerId=B.BuyerId and M.CompanyId = C.CompanyId And  " & _
            " Q.Ipono=O.Ipono And Q.Ipono=M.IPono and Bgm.BuyerId=B.BuyerId "

        ' These filters and the buyer/user checks are appended in the same order as in
        ' IPONOHelpOnly, so a strCond written for one works for the other.
        If blnWithCancel Then HelpQry = HelpQry & " And O.Cancelled ='N'"
        If blnWithClose Then HelpQry = HelpQry & " And O.Closed ='N'"
        If Len(Trim(strCond)) > 0 Then HelpQry = HelpQry & strCond
        If blnChkBuyerLog Then
            HelpQry = HelpQry & " And B.BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then
                HelpQry = HelpQry & " And M.UserId =" & Val(gblUserDet.intUserId)
            End If
        End If
        HelpQry = HelpQry & " Order by M.IPONO Desc"
        f = New frmHelp
        If blnChkBuyerLog Then
            f.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then
                f.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            f.lblLog.Visible = False
        End If
        ' The dialog title and arguments are the same as in IPONOHelpOnly, so only the column
        ' layout tells the two apart.
        If f.PopulateControls(searchby, "IPONO Help", 1, strDefText, True) Then f.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                IPONOHelpOnlyForFabReceipt.Ret = True
                IPONOHelpOnlyForFabReceipt.StyleNo = Trim(HelpDT.Rows(0).Item(0))
                IPONOHelpOnlyForFabReceipt.Fabric = Trim(HelpDT.Rows(0).Item(1))
                ' IPONO is at index 2 here, against index 0 in IPONOHelpOnly.
                IPONOHelpOnlyForFabReceipt.IPONO = Val(HelpDT.Rows(0).Item(2))
                IPONOHelpOnlyForFabReceipt.IPODate = Trim(HelpDT.Rows(0).Item(3))
                IPONOHelpOnlyForFabReceipt.GarmentID = HelpDT.Rows(0).Item(12)
                IPONOHelpOnlyForFabReceipt.Garment = Trim(HelpDT.Rows(0).Item(5))
                IPONOHelpOnlyForFabReceipt.SeasonID = HelpDT.Rows(0).Item(13)
                IPONOHelpOnlyForFabReceipt.Season = Trim(HelpDT.Rows(0).Item(6))
                IPONOHelpOnlyForFabReceipt.Buyer = Trim(HelpDT.Rows(0).Item(7))
                IPONOHelpOnlyForFabReceipt.BuyerId = HelpDT.Rows(0).Item(8)
                IPONOHelpOnlyForFabReceipt.Company = HelpDT.Rows(0).Item(11)
                IPONOHelpOnlyForFabReceipt.CompanyID = HelpDT.Rows(0).Item(10)
                IPONOHelpOnlyForFabReceipt.TotalQty = Val(HelpDT.Rows(0).Item(9))

                IPONOHelpOnlyForFabReceipt.SampleNo = Val(HelpDT.Rows(0).Item(14))
                IPONOHelpOnlyForFabReceipt.SamplesNo = Val(HelpDT.Rows(0).Item(15))
                IPONOHelpOnlyForFabReceipt.CostNo = Val(HelpDT.Rows(0).Item(16))
                IPONOHelpOnlyForFabReceipt.CostSno = Val(HelpDT.Rows(0).Item(17))
                IPONOHelpOnlyForFabReceipt.JWPNo = ""
                IPONOHelpOnlyForFabReceipt.Department = ""
                IPONOHelpOnlyForFabReceipt.DeptId = 0
                IPONOHelpOnlyForFabReceipt.Division = Trim(HelpDT.Rows(0).Item(19))
                IPONOHelpOnlyForFabReceipt.DivisionId = Val(HelpDT.Rows(0).Item(18))
                IPONOHelpOnlyForFabReceipt.userName = Trim(HelpDT.Rows(0).Item(20))
                IPONOHelpOnlyForFabReceipt.buyerGrpId = Val(HelpDT.Rows(0).Item(21))
                IPONOHelpOnlyForFabReceipt.BuyerGrp = Trim(HelpDT.Rows(0).Item(22))
                IPONOHelpOnlyForFabReceipt.sample = Trim(HelpDT.Rows(0).Item(23))
            End If
        Catch ex As Exception
            IPONOHelpOnlyForFabReceipt.Ret = False
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Tax lookup with a fixed query. strDefText only reaches the dialog and does not filter the
    ''' SQL.
    ''' </summary>
    Public Function TaxMaster(Optional ByVal strDefText As String = "") As TaxType
        Dim f As frmHelp
        ' Six columns, 0 to 5. TaxId and SubType get width 0 but are still returned.
        ReDim StrColName(5), StrColCap(5), StrColWidth(5)
        StrColName(0) = "TaxId" : StrColName(1) = "TaxName" : StrColName(2) = "TaxPer" : StrColName(3) = "SurPer" : StrColName(4) = "SubTaxName" : StrColName(5) = "SubType"
        StrColCap(0) = "Tax Id" : StrColCap(1) = "TaxName" : StrColCap(2) = "TaxPer" : StrColCap(3) = "SurPer" : StrColCap(4) = "Sub Tax Name" : StrColCap(5) = "Type"
        StrColWidth(0) = 0 : StrColWidth(1) = 120 : StrColWidth(2) = 70 : StrColWidth(3) = 70 : StrColWidth(4) = 120 : StrColWidth(5) = 0
        ' The row with TaxId 1 is always left out, and rows are sorted by name rather than by ID.
        HelpQry = " Select TaxId, TaxName,TaxPer,SurPer,SubTaxName, SubType " & _
                     " From  tblTaxMst Where TaxId <> 1  Order by TaxName "
        f = New frmHelp
        ' The first argument is 1 here, where the order lookups above pass 0 or searchby.
        If f.PopulateControls(1, "Tax Master", 1, Trim(strDefText), True) Then f.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                TaxMaster.Ret = True
                TaxMaster.TaxID = Val(HelpDT.Rows(0).Item(0))
                TaxMaster.TaxName = Trim(HelpDT.Rows(0).Item(1))
                ' Val reads a decimal point only, so "12.5" gives 12.5, and a value with a comma
                ' stops at the comma.
                TaxMaster.taxPer = Val(HelpDT.Rows(0).Item(2))
                ' The surcharge comes from the SurPer column.
                TaxMaster.SurCharge = Val(HelpDT.Rows(0).Item(3))

                TaxMaster.SubTaxName = Trim(HelpDT.Rows(0).Item(4))
                TaxMaster.SubType = Trim(HelpDT.Rows(0).Item(5))
            End If
        Catch ex As Exception
            ' Ret is not reset here, so if a read after Ret was set throws, Ret stays True and the
            ' later fields keep their default values.
            MsgBox(ex.ToString)
        End Try

    End Function

End Class
