Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Opens an account lookup over tblGenMst joined to MasterType and returns the first row of
    ''' HelpDT as a CompanyBankType. The column arrays and HelpQry are class-level state that is
    ''' filled before PopulateControls is called. The choice is then read back from HelpDT rather
    ''' than from the form, so these three steps must stay in this order.
    ''' </summary>
    Public Function CompanyBankTypeHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As CompanyBankType
        ' ReDim(4) makes five slots, 0 to 4, and clears any columns left over from an earlier
        ' lookup. Only slots 0 to 3 are filled, one for each selected field.
        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)
        Dim Retval As CompanyBankType
        StrColName(0) = "AccId"
        StrColName(1) = "AccName"
        StrColName(2) = "ShCode"
        StrColName(3) = "AccType"
        StrColCap(0) = "Acc Id"
        StrColCap(1) = "Acc Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "AccType"
        ' A width of 0 keeps AccId in the data but gives it no visible width.
        StrColWidth(0) = 0
        StrColWidth(1) = 220
        StrColWidth(2) = 140
        StrColWidth(3) = 140
        ' StrCond is appended straight after the join condition with no connector, so it must
        ' begin with its own " And ...". The fourth field is M.MasterType, the type name taken
        ' from MasterType, even though StrColName(3) says AccType.
        HelpQry = " Select AccId, AccName, ShCode, M.MasterType From " & _
                 "  tblGenMst G,MasterType M " & _
                 " Where G.AccType = M.Type  " & _
            StrCond & " Order by AccName "
        Dim FO As New frmHelp
        Dim BlHelp As Boolean
        ' The result of PopulateControls decides only whether the dialog is shown. HelpDT is read
        ' below in both cases.
        BlHelp = FO.PopulateControls(1, "AccName Selection ", 1, Trim(StrDefText), True)
        If BlHelp = True Then
            FO.ShowDialog()
        End If
        ' HelpDT is read after the form is disposed, so the result comes from the shared table,
        ' not from the form.
        FO.Dispose()
        Try
            ' Only row 0 is used. With no rows, Ret is False and the other fields keep their
            ' default values.
            If HelpDT.Rows.Count <> 0 Then
                Retval.Ret = True
                ' Val turns the id into a number. For example, Val("15") = 15, and text with no
                ' leading digits gives 0.
                Retval.AccId = Val(HelpDT.Rows(0).Item(0))
                Retval.AccName = Trim(HelpDT.Rows(0).Item(1))
                Retval.ShCode = Trim(HelpDT.Rows(0).Item(2))
                ' Position 3 holds MasterType, so AccType receives the trimmed type name.
                Retval.AccType = Trim(HelpDT.Rows(0).Item(3))
            Else : Retval.Ret = False
            End If
        Catch ex As Exception
            ' Any exception while copying is shown in full and not rethrown. The function still
            ' returns Retval.
            MsgBox(ex.ToString)
        End Try
        Return Retval
    End Function
    ''' <summary>
    ''' Opens an LC request lookup over TBLLCREQUESTHDR, joined to the factory account in tblGenMst
    ''' through FactoryId and to tblbuyerMst through BuyerId. It returns row 0 of HelpDT as an
    ''' LCReqNoType.
    ''' </summary>
    Public Function LCReqNoHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As LCReqNoType
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)
        Dim Retvalue As LCReqNoType
        StrColName(0) = "LCREQUESTID"
        ' These names carry the same Convert expressions and aliases as the Select list, so entry
        ' i of each array lines up with field i of the query.
        StrColName(1) = "Convert(varchar(10),LCREQUESTDATE,103) as LCREQUESTDATE"
        StrColName(2) = "LH.BuyerId"
        StrColName(3) = "Buyer"
        StrColName(4) = "AccName"
        StrColName(5) = "Convert(varchar(10),LCEXPIRYDATENEEDED,103) as LCEXPIRYDATENEEDED"
        StrColName(6) = "CURRENCY"
        StrColName(7) = "LCVALUE"
        StrColName(8) = "Convert(varchar(10),ShipDate,103) as SHIPDATE"
        StrColName(9) = "PRESENTATIONPERIOD"
        StrColName(10) = "GOODSDESC"
        StrColName(11) = "ATTNPERSON"
        StrColName(12) = "PAYMENT"
        StrColCap(0) = "LC Request No"
        StrColCap(1) = "LC Req. Date"
        StrColCap(2) = "BuyerId"
        StrColCap(3) = "Buyer"
        StrColCap(4) = "Factory"
        StrColCap(5) = "LCExpiry Date"
        StrColCap(6) = "Currency"
        StrColCap(7) = "LC Value"
        StrColCap(8) = "Ship Date"
        StrColCap(9) = "Presentation Period"
        StrColCap(10) = "Remarks"
        StrColCap(11) = "Attn Person"
        StrColCap(12) = "Payment"
        StrColWidth(0) = 100
        StrColWidth(1) = 80
        ' A width of 0 keeps BuyerId and the detail columns in HelpDT for the copy below, while
        ' they take no width in the grid.
        StrColWidth(2) = 0
        StrColWidth(3) = 200
        StrColWidth(4) = 200
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0

        ' Style 103 returns the three dates as day/month/year text, not date values. StrCond
        ' follows the two join conditions with no connector, so it must start with " And".
        HelpQry = " SELECT LCREQUESTID,Convert(varchar(10),LCREQUESTDATE,103) as LCREQUESTDATE,LH.BuyerId,Buyer,ACCName,Convert(varchar(10),LCEXPIRYDATENEEDED,103) as LCEXPIRYDATENEEDED,CURRENCY, " & _
                  "  LCVALUE,Convert(varchar(10),ShipDate,103) as SHIPDATE,PRESENTATIONPERIOD,GOODSDESC,ATTNPERSON,PAYMENT " & _
                  "FROM TBLLCREQUESTHDR LH,tblGenMst G,tblbuyerMst as B " & _
                  "where LH.FactoryId=G.AccId And LH.BuyerId=B.BuyerId " & StrCond
        ' Sorting on the request id in descending order puts the highest id first.
        HelpQry = HelpQry & " ORDER BY LCREQUESTID Desc"
        Dim HO As New frmHelp
        Dim Blhelp As Boolean
        Blhelp = HO.PopulateControls(0, "LCRequest Selection ", 1, Trim(StrDefText), True)
        If Blhelp = True Then
            HO.ShowDialog()
        End If
        Try
            ' Fields are read by position, so each index must follow the Select list. Position 4
            ' is ACCName from tblGenMst, which becomes FactoryName. Positions 2 and 3, the buyer
            ' id and name, are not copied.
            If HelpDT.Rows.Count <> 0 Then
                Retvalue.Ret = True
                Retvalue.LCReqId = Val(HelpDT.Rows(0).Item(0))
                Retvalue.LCRequestDate = Trim(HelpDT.Rows(0).Item(1))
                Retvalue.FactoryName = Trim(HelpDT.Rows(0).Item(4))
                Retvalue.LcExpiryDateEneded = Trim(HelpDT.Rows(0).Item(5))
                Retvalue.Currency = Trim(HelpDT.Rows(0).Item(6))
                Retvalue.LCValue = Trim(HelpDT.Rows(0).Item(7))
                Retvalue.ShipDate = Trim(HelpDT.Rows(0).Item(8))
                Retvalue.PresentationPeriod = Trim(HelpDT.Rows(0).Item(9))
                Retvalue.GoodsDesc = Trim(HelpDT.Rows(0).Item(10))
                Retvalue.AttnPerson = Trim(HelpDT.Rows(0).Item(11))
                Retvalue.Payment = Trim(HelpDT.Rows(0).Item(12))
            Else
                Retvalue.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Return Retvalue
    End Function
    ''' <summary>
    ''' Opens a garment lookup joined to its division through DIVID, and returns row 0 of HelpDT as
    ''' a GarmentType carrying both ids and both names.
    ''' </summary>
    Public Function GarmentAgainstDivision(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "") As GarmentType
        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)
        Dim Retvalue As GarmentType
        StrColName(0) = "DIVID"
        StrColName(1) = "DIVISION"
        StrColName(2) = "GARMENTID"
        StrColName(3) = "GARMENT"

        StrColCap(0) = "DIV ID"
        StrColCap(1) = "DIVISION"
        StrColCap(2) = "GARMENT ID"
        StrColCap(3) = "GARMENT"

        StrColWidth(0) = 0
        StrColWidth(1) = 200
        StrColWidth(2) = 0
        StrColWidth(3) = 200

        ' "1=1" keeps the Where clause valid on its own, and StrCond, placed after the join, must
        ' start with " And". Ordering by DIVID descending keeps the garments of one division next
        ' to each other.
        HelpQry = " SELECT D.DIVID,D.DIVISION,G.GARMENTID,G.GARMENT " & _
                  " FROM  TBLGARMENTMST G,TBLDIVMST D  " & _
                  " WHERE 1=1  AND D.DIVID=G.DIVID " & _
                  StrCond & _
                  " ORDER BY D.DIVID DESC "

        Dim FO As New frmHelp
        Dim BlHelp As Boolean
        BlHelp = FO.PopulateControls(1, "Division Master", 1, Trim(strDefText), True)
        If BlHelp = True Then
            FO.ShowDialog()
        End If
        Try
            ' There is no Else branch here. With no rows, Ret keeps the structure default of
            ' False.
            If HelpDT.Rows.Count <> 0 Then
                Retvalue.Ret = True
                ' Val gives 0 for text with no leading digits, so DivId and GarmentId are always
                ' numbers.
                Retvalue.DivId = Val(HelpDT.Rows(0).Item(0))
                Retvalue.division = Trim(HelpDT.Rows(0).Item(1))
                Retvalue.GarmentId = Val(HelpDT.Rows(0).Item(2))
                Retvalue.Garment = Trim(HelpDT.Rows(0).Item(3))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Retvalue
    End Function

    ''' <summary>
    ''' Opens a factory cost sheet lookup over FactoryCostHdr, optionally narrowed to the current
    ''' user's buyers, and returns row 0 of HelpDT as a Costtype. Unlike the lookups above, fields
    ''' are read back by column name.
    ''' </summary>
    Public Function FactoryCostingHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As Costtype
        ' Nineteen names fill slots 0 to 18 of the 20 slots.
        ReDim StrColName(19)
        ReDim StrColCap(19)
        ReDim StrColWidth(19)
        Dim Retvalue As Costtype
        StrColName(0) = "CostsNo"
        StrColName(1) = "CostNo"
        StrColName(2) = "CostDt"
        StrColName(3) = "Ref_Costno"
        StrColName(4) = "Buyer"
        StrColName(5) = "Style"
        StrColName(6) = "Garment"
        StrColName(7) = "OrderNo"
        StrColName(8) = "BuyerID"
        StrColName(9) = "Amended"
        StrColName(10) = "AppFlag"
        StrColName(11) = "ArrivedPrice_Buyer"
        StrColName(12) = "ImageId"
        StrColName(13) = "FinFactoryPrice"
        StrColName(14) = "Approved"
        StrColName(15) = "Amendno"
        StrColName(16) = "App_UserId"
        StrColName(17) = "FactoryNameId"
        StrColName(18) = "FactoryName"
        StrColCap(0) = "Fact. CostNo"
        StrColCap(1) = "CostNo"
        StrColCap(2) = "CostDt"
        StrColCap(3) = "Pre CostNo"
        StrColCap(4) = "Buyer"
        StrColCap(5) = "Style"
        StrColCap(6) = "Garment"
        StrColCap(7) = "OrderNo"
        StrColCap(8) = "BuyerID"
        StrColCap(9) = "Amended"
        StrColCap(10) = "Approval"
        StrColCap(11) = "CostRate"
        StrColCap(12) = "ImageId"
        StrColCap(13) = "FinFactoryPrice"
        StrColCap(14) = "Approved"
        StrColCap(15) = "Amendment No"
        StrColCap(16) = "App_UserId"
        StrColCap(17) = "FactoryNameId"
        StrColCap(18) = "FactoryName"
        StrColWidth(0) = 80
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 80
        ' Any occurrence of "buyerid" in StrCond, in any case, gives the Buyer column a width of
        ' 0. For example, " And FCH.BuyerId=4" sets it to 0.
        If InStr(LCase(StrCond), LCase("Buyerid")) <> 0 Then
            StrColWidth(4) = 0
        Else
            StrColWidth(4) = 100
        End If
        StrColWidth(5) = 100
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 30
        StrColWidth(11) = 80
        StrColWidth(12) = 0
        StrColWidth(13) = 80
        StrColWidth(14) = 0
        StrColWidth(15) = 80
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        ' The Case turns AppFlag 'Y' into YES, and every other value, NULL included, into No. The
        ' left join to TempAmendNo keeps cost sheets that have no amendment row, and isnull gives
        ' their Amendno the value ''.
        HelpQry = " Select FCH.CostsNo,FCH.CostNo,Convert(Varchar(10),FCH.CostDt,103) as CostDt,FCH.Ref_Costno,FCH.Buyer,FCH.Style, " & _
                  " FCH.Garment,FCH.OrderNo,FCH.BuyerID, FCH.Amended, " & _
                  " Case  When FCH.AppFlag ='Y'then " & _
                  " 'YES' " & _
                  " Else " & _
                  " 'No' " & _
                  " End  as AppFlag,FCH.ArrivedPrice_Buyer,FCH.ImageId , " & _
                  " isnull(FCH.FinFactoryPrice,0) as FinFactoryPrice,FCH.Approved," & _
                  "isnull(Tk.Amendno,'') as Amendno,FCH.App_UserId,FCH.FactoryNameId," & _
                  "FCH.FactoryName From FactoryCostHdr as FCH " & _
                  " Left Outer Join TempAmendNo as TK on (TK.CostNo=FCH.CostNo) " & _
                  " Where 1=1 "
        ' The condition follows "Where 1=1", so it must begin with " And".
        If Len(StrCond) > 0 Then HelpQry = HelpQry & StrCond
        If blnChkBuyerLog Then
            ' strBuyerIds goes directly after "in", so it must carry its own parentheses. For
            ' example, "(3,7)" gives " And BuyerId in (3,7)".
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            ' With buyer logging on, rows are further limited to sheets whose Merch_UserId is the
            ' current user. Val makes the id a bare number such as 12, so no quotes are added.
            If (gblUserDet.blnBuyerlog) Then HelpQry = HelpQry & " And Merch_UserId =" & Val(gblUserDet.intUserId)
        End If
        HelpQry = HelpQry & " Order by Costsno desc"
        Dim FO As New frmHelp
        Dim BlHelp As Boolean
        BlHelp = FO.PopulateControls(0, "PreCosting Help", 1, Trim(strDefText), True)
        If BlHelp = True Then
            FO.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then

                Retvalue.Ret = True
                ' Reading by name means these fields do not depend on column order.
                Retvalue.CostsNo = Val(HelpDT.Rows(0)("CostsNo"))
                ' CostNo, CostDt and the other unwrapped fields are assigned straight from the
                ' row. CostDt is the dd/mm/yyyy text produced by Convert.
                Retvalue.CostNo = HelpDT.Rows(0)("CostNo")
                Retvalue.CostDt = HelpDT.Rows(0)("CostDt")
                Retvalue.RefCostNo = HelpDT.Rows(0)("Ref_CostNo")
                Retvalue.Buyer = HelpDT.Rows(0)("Buyer")
                Retvalue.Style = HelpDT.Rows(0)("Style")
                Retvalue.Garment = HelpDT.Rows(0)("Garment")
                Retvalue.OrderNo = HelpDT.Rows(0)("OrderNo")
                Retvalue.BuyerId = Val(HelpDT.Rows(0)("BuyerID"))
                Retvalue.Amended = Trim(HelpDT.Rows(0)("Amended"))
                Retvalue.Approval = Trim(HelpDT.Rows(0)("AppFlag"))
                Retvalue.CostRate = Val(HelpDT.Rows(0)("ArrivedPrice_Buyer"))
                Retvalue.ImageId = Val(HelpDT.Rows(0)("ImageId"))
                Retvalue.FinFactoryPrice = Val(HelpDT.Rows(0)("FinFactoryPrice"))
                Retvalue.Approved = Trim(HelpDT.Rows(0)("Approved"))
                ' Amendno is '' when TempAmendNo has no match, and Val("") = 0, so AmendNo is 0
                ' for sheets with no amendment.
                Retvalue.AmendNo = Val(HelpDT.Rows(0)("Amendno"))
                Retvalue.App_UserId = Val(HelpDT.Rows(0)("App_UserId"))
                Retvalue.FactoryNameId = Val(HelpDT.Rows(0)("FactoryNameId"))
                Retvalue.FactoryName = Trim(HelpDT.Rows(0)("FactoryName"))

            End If
        Catch ex As Exception
            ' The exception is shown under the caption "Pre Costing Help" and is not rethrown.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Pre Costing Help")
        End Try
        Return Retvalue
    End Function

    ''' <summary>
    ''' Opens a commercial invoice lookup and returns row 0 of HelpDT as a CommercialInvoiceType.
    ''' The LC number is filled in only when the invoice links through an LC header to an LC master.
    ''' </summary>
    Public Function CommercialInvoiceHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As CommercialInvoiceType
        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)
        Dim Retval As CommercialInvoiceType
        StrColName(0) = "InvoiceId"
        StrColName(1) = "InvoiceNo"
        StrColName(2) = "Convert(varchar(10),InvoiceDate,103) as InvoiceDate"
        StrColName(3) = "BuyerId"
        StrColName(4) = "Buyer"
        StrColName(5) = "Factory_InvoiceNo"
        StrColName(6) = "LcId"
        StrColName(7) = "LCNo"
        StrColName(8) = "Mode_of_Shipment"
        StrColCap(0) = "Invoice Id"
        StrColCap(1) = "Invoice No"
        StrColCap(2) = "Invoice Date"
        StrColCap(3) = "Buyer Id"
        StrColCap(4) = "Buyer"
        StrColCap(5) = "Factory InvoiceNo"
        StrColCap(6) = "LC Id"
        StrColCap(7) = "LC No"
        StrColCap(8) = "Mode of Shipment"
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 120
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 0

        ' The buyer is an inner join through the Where clause, while the LC header and LC master
        ' are left joins. Invoices with no LC therefore still appear, and isnull gives them an
        ' LCNo of ''.
        HelpQry = "Select CI.InvoiceId,InvoiceNo,Convert(varchar(10),InvoiceDate,103) as InvoiceDate , " & _
                  "CI.BuyerId,Buyer,Factory_InvoiceNo,CI.LcId, isnull(LCM.LCNo,'') as LCNo,CI.Mode_of_Shipment " & _
                  " from tblBuyerMst B,tblCommercialInvoiceHdr as CI " & _
                  "Left outer join tblLCHdr as LH on (CI.LCId=LH.LCID) " & _
                  " Left outer join tblLCMaster as LCM on (LH.LCMasterId=LCM.LCMasterId)  " & _
                  "Where(CI.BuyerId = B.BuyerId) "

        ' StrCond comes after the buyer join with no connector, so it must begin with " And".
        ' Sorting on InvoiceId in descending order puts the highest id first.
        HelpQry = HelpQry & StrCond & _
                  " ORDER BY CI.InvoiceId DESC"

        Dim FO As New frmHelp
        Dim BlHelp As Boolean
        BlHelp = FO.PopulateControls(1, "Commercial Invoice Help", 1, Trim(StrDefText), True)
        If BlHelp = True Then
            FO.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                Retval.Ret = True
                Retval.INVOICEID = Val(HelpDT.Rows(0).Item("InvoiceId"))
                Retval.INVOICENO = Trim(HelpDT.Rows(0).Item("InvoiceNo"))
                ' InvoiceDate is read by position 2, its place in the Select list, so it receives
                ' the day/month/year text from Convert style 103.
                Retval.INVOICEDATE = Trim(HelpDT.Rows(0).Item(2))
                ' BuyerId and LcId pass through Trim, so they are converted to text before being
                ' stored.
                Retval.BUYERID = Trim(HelpDT.Rows(0).Item("BuyerId"))
                Retval.BUYER = Trim(HelpDT.Rows(0).Item("Buyer"))
                Retval.FACTORY_INVOICENO = Trim(HelpDT.Rows(0).Item("Factory_InvoiceNo"))
                Retval.LCID = Trim(HelpDT.Rows(0).Item("LcId"))
                Retval.LCNO = Trim(HelpDT.Rows(0).Item("LCNo"))
                ' Mode_of_Shipment is read from the invoice header itself, not from the LC tables.
                Retval.ShipMode = Trim(HelpDT.Rows(0).Item("Mode_of_Shipment"))
            Else : Retval.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Retval
    End Function
    ''' <summary>
    ''' Opens a color lookup over TblColorMst, limited to colors present in
    ''' tblColor_Template_Detail, and returns row 0 of HelpDT as a ColorCode.
    ''' </summary>
    Public Function ColorTemplateHelp(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 1) As ColorCode
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        Dim strCompStatus As String = ""
        Dim Retvalue As ColorCode
        StrColName(0) = "ColorId"
        StrColName(1) = "ColorCode"
        StrColName(2) = "ColorDesc"
        StrColCap(0) = "Color Id"
        StrColCap(1) = "Color Code"
        StrColCap(2) = "Clor Description"
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 200
        ' The inner join on ColorId keeps only colors that appear in the template detail. A color
        ' listed there more than once comes back once for each detail row. strCond must begin with
        ' " And".
        HelpQry = " select C.ColorId,ColorCode,ColorDesc from TblColorMst C,tblColor_Template_Detail T Where C.ColorId=T.ColorId " & strCond & " Order By C.ColorId Desc"
        Dim FO As New frmHelp
        Dim BlHelp As Boolean
        ' IntDefCol is passed through as the first PopulateControls argument, where the other
        ' lookups pass a fixed 0 or 1. It defaults to 1.
        BlHelp = FO.PopulateControls(IntDefCol, "Color Master", 1, Trim(strDefText), True)
        If BlHelp = True Then
            FO.ShowDialog()
        End If
        Try
            ' With no rows, Ret keeps its default of False and no field is copied.
            If HelpDT.Rows.Count <> 0 Then
                Retvalue.Ret = True
                Retvalue.ColorId = Val(HelpDT.Rows(0)("ColorId"))
                Retvalue.i = Trim(HelpDT.Rows(0)("ColorCode"))
                Retvalue.ColorDesc = Trim(HelpDT.Rows(0)("ColorDesc"))
            End If
        Catch ex As Exception
            ' Any exception while copying is shown in full and not rethrown. Retvalue is still
            ' returned.
            MsgBox(ex.ToString)
        End Try
        Return Retvalue
    End Function

End Class
