Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports ADODB
Partial Public Class clsGblSearch
#Region "Process Bill Search"
    ''' <summary>
    ''' Searches passed process bills of one kind, chosen by Type, and shows them in frmHelp. It
    ''' returns the first chosen row as a ProcBillType. On any read error it returns a fresh
    ''' ProcBillType instead of partly filled fields.
    ''' </summary>
    Function ProcBillHelp(ByVal DefText As String, ByVal Type As Long, ByVal StrCond As String) As ProcBillType

        ' ReDim gives 24 slots, 0 to 23. Each slot lines up with one column alias in the queries
        ' below, in the same order.
        ReDim StrColName(23)
        ReDim StrColCap(23)
        ReDim StrColWidth(23)

        StrColName(0) = "sBillno"
        StrColName(1) = "BillNo"
        StrColName(2) = "BillDt"
        StrColName(3) = "PINO"
        StrColName(4) = "PIDT"


        StrColName(5) = "Vendor"
        StrColName(6) = "VendorID"
        StrColName(7) = "PIAMt"
        StrColName(8) = "PaymentTerms"
        StrColName(9) = "Billamt"

        StrColName(10) = "AmtDiff"
        StrColName(11) = "EnteredBy"
        StrColName(12) = "UserID"
        StrColName(13) = "PassedBy"
        StrColName(14) = "CheckedBy"

        StrColName(15) = "Remarks"
        StrColName(16) = "Company"
        StrColName(17) = "CompanyID"
        StrColName(18) = "Type"
        StrColName(19) = "Process"

        StrColName(20) = "ProcessID"
        StrColName(21) = "Unit"
        StrColName(22) = "UnitId"
        StrColName(23) = "UnitType"

        StrColCap(0) = "sBillNo"
        StrColCap(1) = "BillNo"
        StrColCap(2) = "BillDt"
        StrColCap(3) = "PINO"
        StrColCap(4) = "PIDt"


        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID"
        StrColCap(7) = "PIAmt"
        StrColCap(8) = "PaymentTerms"
        StrColCap(9) = "BillAmt"

        StrColCap(10) = "AmtDiff"
        StrColCap(11) = "EnteredBy"
        StrColCap(12) = "UserID"
        StrColCap(13) = "PassedBy"
        StrColCap(14) = "CheckedBy"

        StrColCap(15) = "Remarks"
        StrColCap(16) = "Company"
        StrColCap(17) = "CompanyID"
        StrColCap(18) = "Type"
        StrColCap(19) = "Process"

        StrColCap(20) = "ProcessID"
        StrColCap(21) = "Unit"
        StrColCap(22) = "UnitID"
        StrColCap(23) = "unitType"


        ' Remarks and every column after it get width 0, as do BillNo, VendorID, PaymentTerms and
        ' UserID. They are carried in the data but not shown in the grid.
        StrColWidth(0) = 50
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100

        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 100

        StrColWidth(10) = 100
        StrColWidth(11) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 50
        StrColWidth(14) = 50
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0

        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0

        ' Type 0 and Type 1 use the same tblProcBill tables and differ only in H.Type, 'F' or 'T'.
        ' Type 2 switches to the tblProdBill and tblProdDcin tables, filters H.Type = 'G' and also
        ' requires R.BillPassFlag = 'Y'. Each query reaches process and unit through the DC-in
        ' detail and header. KPurchaseUnit is matched on both CurrUnit/TypeId and cType/Type, and
        ' Distinct folds a bill with several DC lines into one row.
        If Type = 0 Then
            'STRING
            HelpQry = " Select Distinct H.SBillNo,H.BillNo,convert(varchar(10),BillDt,103) as BillDt,  " & _
        " PINO,convert(Varchar(10),PiDt,103) as PIDt,G.AccName as Vendor,  " & _
       " G.AccID as VendorID,PIAmt,PaymentTerms,Billamt,AmtDiff,  " & _
        " U.UserName as EnteredBy,U.UserID, PassedBy, CheckedBy, H.Remarks, c.Company, c.companyID,H.type, " & _
        " P.ProdName as Process,P.ProdProcessId as ProcessId,PU.unitName as Unit,pd.CurrUnit as unitID,  " & _
        " pd.cType as unitType from  tblProcBillPasshdR H,tblUserMst U,tblGenMst G,tblCompanyMst C , " & _
        " tblProcBillPassDtl BD,TblProcDCinDtl R,tblPRodProcessMst P,tblProcDcinhdr PD, " & _
        " KPurchaseUnit PU Where G.AccID = H.VendorID And C.CompanyID = H.CompanyID " & _
        " And BD.BillNo=H.BillNo And BD.DcinNo=r.DcinNo  " & _
        " And PD.Dcinno=r.DcinNo And P.ProdProcessID=Pd.ProcessId " & _
        " and PD.CurrUnit=PU.TypeId and Pd.ctype=PU.Type " & _
        " And U.UserID=H.EnterdBy  And h.Type='F' " & StrCond & " Order by H.BillNo Desc "
        ElseIf Type = 1 Then
            'trim
            HelpQry = " Select Distinct H.SBillNo,H.BillNo,convert(varchar(10),BillDt,103) as BillDt,  " & _
 " PINO,convert(Varchar(10),PiDt,103) as PIDt,G.AccName as Vendor,  " & _
 " G.AccID as VendorID,PIAmt,PaymentTerms,Billamt,AmtDiff,  " & _
 " U.UserName as EnteredBy,U.UserID, PassedBy, CheckedBy, H.Remarks, c.Company, c.companyID,H.type, " & _
  " P.ProdName as Process,P.ProdProcessId as ProcessId,PU.unitName as Unit,pd.CurrUnit as unitId,  " & _
 " pd.cType as unitType from  tblProcBillPasshdR H,tblUserMst U,tblGenMst G,tblCompanyMst C , " & _
 " tblProcBillPassDtl BD,TblProcDCinDtl R,tblPRodProcessMst P,tblProcDcinhdr PD, " & _
     " KPurchaseUnit PU Where G.AccID = H.VendorID And C.CompanyID = H.CompanyID " & _
 " And BD.BillNo=H.BillNo And BD.DcinNo=r.DcinNo  " & _
 " And PD.Dcinno=r.DcinNo And P.ProdProcessID=Pd.ProcessId " & _
 " and PD.CurrUnit=PU.TypeId and Pd.ctype=PU.Type " & _
     " And U.UserID=H.EnterdBy  And h.Type='T' " & StrCond & " Order by H.BillNo Desc "
        ElseIf Type = 2 Then
            'GREY
            HelpQry = " Select Distinct H.SBillNo,H.BillNo,convert(varchar(10),BillDt,103) as BillDt,  " & _
 " PINO,convert(Varchar(10),PiDt,103) as PIDt,G.AccName as Vendor,  " & _
 " G.AccID as VendorID,PIAmt,PaymentTerms,Billamt,AmtDiff,  " & _
 " U.UserName as EnteredBy,U.UserID, PassedBy, CheckedBy, H.Remarks, c.Company, c.companyID,H.type, " & _
 " P.ProdName as Process,P.ProdProcessId as ProcessId,PU.unitName as Unit,pd.CurrUnit as unitId,  " & _
 " pd.cType as unitType from  tblProdBillPasshdR H,tblUserMst U,tblGenMst G,tblCompanyMst C , " & _
 " tblProdBillPassDtl BD,TblProdDCinDtl R,tblPRodProcessMst P,tblProdDcinhdr PD, " & _
 " KPurchaseUnit PU Where G.AccID = H.VendorID And C.CompanyID = H.CompanyID " & _
 " And BD.BillNo=H.BillNo And BD.DcinNo=r.DcinNo  " & _
 " And PD.Dcinno=r.DcinNo And P.ProdProcessID=Pd.ProcessId " & _
 " and PD.CurrUnit=PU.TypeId and Pd.ctype=PU.Type and R.BillPassFlag='Y' And U.UserID=H.EnterdBy  And h.Type='G' " & StrCond & " Order by H.BillNo Desc "
        End If

        ' The form is disposed right after the dialog closes. The selection is then read from the
        ' class-level HelpDT, not from the form.
        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, "Bill Help", 1, Trim(DefText), True) = True Then frmH.ShowDialog()
        frmH.Dispose()

        Dim Tp As ProcBillType
        Try
            ' With Option Strict Off the row count converts to Boolean, so any non-zero count
            ' counts as True.
            If HelpDT.Rows.Count Then
                Tp.ret = True
                Tp.sBillNo = Val(HelpDT.Rows(0).Item("SBillNo"))
                Tp.BillNo = Val(HelpDT.Rows(0).Item("BillNo"))
                Tp.BillDt = Trim(HelpDT.Rows(0).Item("BillDt"))
                ' PINO, PIDt and the dates are read as trimmed text. PIAmt, BillAmt and AmtDiff go
                ' through Val, so a non-numeric amount becomes 0.
                Tp.PINO = Trim(HelpDT.Rows(0).Item("PINO"))
                Tp.PIDt = Trim(HelpDT.Rows(0).Item("PIDt"))
                Tp.vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                Tp.VendorId = Val(HelpDT.Rows(0).Item("VendorID"))
                Tp.PIamt = Val(HelpDT.Rows(0).Item("PIAmt"))
                Tp.PaymentTerms = Trim(HelpDT.Rows(0).Item("PaymentTerms"))
                Tp.BillAmt = Val(HelpDT.Rows(0).Item("Billamt"))

                Tp.Amtdiff = Val(HelpDT.Rows(0).Item("AmtDiff"))
                ' EnteredBy is the user name from tblUserMst, joined on H.EnterdBy. UserID carries
                ' that same user's id.
                Tp.EnteredBy = Trim(HelpDT.Rows(0).Item("EnteredBy"))
                Tp.UserId = Val(HelpDT.Rows(0).Item("UserID"))
                Tp.PassedBy = Trim(HelpDT.Rows(0).Item("PassedBy"))
                Tp.CheckedBy = Trim(HelpDT.Rows(0).Item("CheckedBY"))

                Tp.remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                Tp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                Tp.CompanyID = Val(HelpDT.Rows(0).Item("companyID"))
                Tp.remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                ' Type receives the H.Type letter the query filtered on: F, T or G for a Type
                ' argument of 0, 1 or 2.
                Tp.Type = Trim(HelpDT.Rows(0).Item("Type"))

                Tp.Process = Trim(HelpDT.Rows(0).Item("Process"))
                Tp.ProcessId = Val(HelpDT.Rows(0).Item("ProcessId"))
                Tp.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                Tp.UnitId = Val(HelpDT.Rows(0).Item("UnitID"))
                Tp.unittype = Trim(HelpDT.Rows(0).Item("UnitType"))


            End If
        Catch ex As Exception
            ' Resets Tp so that a failure part-way through returns every field at its default, ret
            ' included, rather than a mix of read and unread values.
            Tp = New ProcBillType
            MsgBox(ex.ToString)
        End Try
        Return Tp
    End Function

#End Region

    ''' <summary>
    ''' Lists fabric receipts with RecType J or B, together with their booked order and receiving
    ''' company unit. It returns the first chosen row as a JobFabGrType.
    ''' </summary>
    Function JobFabReceiptHelp(ByVal DefText As String, ByVal StrCond As String) As JobFabGrType

        ' Fifteen slots are allocated, but only 0 to 13 are named and given widths. The last slot
        ' stays empty.
        ReDim StrColName(14)
        ReDim StrColCap(14)
        ReDim StrColWidth(14)

        StrColName(0) = "RecSno"
        StrColName(1) = "RecNO"
        StrColName(2) = "RecDt"
        StrColName(3) = "DcDt"
        StrColName(4) = "DCNO"
        StrColName(5) = "Remarks"

        StrColName(6) = "IpoNo"
        StrColName(7) = "PONO"
        StrColName(8) = "OrderNo"
        StrColName(9) = "Buyer"
        StrColName(10) = "Buyerid"

        StrColName(11) = "Company"
        StrColName(12) = "CompanyId"
        StrColName(13) = "RecType"

        StrColCap(0) = "Recsno"
        StrColCap(1) = "RecNO"
        StrColCap(2) = "RecDt"
        StrColCap(3) = "DcDt"
        StrColCap(4) = "DCNO"
        StrColCap(5) = "Remarks"

        StrColCap(6) = "IpoNo"
        StrColCap(7) = "PONO"
        StrColCap(8) = "OrderNo"
        StrColCap(9) = "Buyer"
        StrColCap(10) = "Buyerid"

        StrColCap(11) = "Company"
        StrColCap(12) = "CompanyId"
        StrColCap(13) = "RecType"

        StrColWidth(0) = 50
        StrColWidth(1) = 0
        StrColWidth(2) = 150
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100

        StrColWidth(6) = 60
        StrColWidth(7) = 0
        StrColWidth(8) = 60
        StrColWidth(9) = 100
        StrColWidth(10) = 0

        StrColWidth(11) = 100
        StrColWidth(12) = 0

        ' O.OrderID is matched to R.PoNo, so the PONO column holds an order id, and it feeds
        ' Jt.OrderId below. The unit join matches both R.UnitId and R.UnitType against
        ' kvcompanyunit. StrCond follows the join conditions and must start with " And".
        HelpQry = " Select R.RecsNo,R.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt,  " & _
    " R.DCNO,R.Remarks as Remarks,O.IpoNo,R.PONO,O.OrderNo,O.Buyer,O.Buyerid,K.Company,K.CompanyId,R.RecType " & _
            " from qrybookedorders as O,tblFabRecHdr as R,kvcompanyunit as K " & _
            " where R.RecType in ('J','B') and O.OrderID = R.PoNo  " & _
    " and R.UnitId = K.CompanyId and R.UnitType = K.Type " & _
    StrCond & " order by R.RecNo Desc "
        Dim frmH As New frmHelp
        Dim Jt As JobFabGrType
        If frmH.PopulateControls(0, "Fabric Receipt Help", 1, Trim(DefText), True) = True Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count Then
                Jt.ret = True
                Jt.RecSno = Val(HelpDT.Rows(0).Item("RecsNo"))
                Jt.RecNo = Val(HelpDT.Rows(0).Item("RecNo"))
                Jt.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                Jt.DcDt = Trim(HelpDT.Rows(0).Item("DcDt"))
                ' CStr(Val(...)) normalises numeric text. For example, "0012" becomes "12", while
                ' a value that starts with a letter becomes "0". IpoNo and OrderId are handled the
                ' same way.
                Jt.DcNo = CStr(Val(HelpDT.Rows(0).Item("DcNo")))
                Jt.remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                Jt.IpoNo = CStr(Val(HelpDT.Rows(0).Item("IPONO")))
                Jt.OrderId = CStr(Val(HelpDT.Rows(0).Item("PONO")))
                Jt.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo"))
                Jt.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                Jt.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                Jt.Company = Trim(HelpDT.Rows(0).Item("Company"))
                Jt.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))
                Jt.RecType = Trim(HelpDT.Rows(0).Item("RecType"))
            End If
        Catch ex As Exception
            ' As in ProcBillHelp, a failure returns a fresh JobFabGrType with ret unset rather
            ' than a partly filled one.
            Jt = New JobFabGrType
            MsgBox(ex.ToString)
        End Try
        Return Jt
    End Function

    ''' <summary>
    ''' Does the same lookup as JobFabReceiptHelp but over tblTrimRecHdr, filling the same
    ''' JobFabGrType. GateNo is also read here.
    ''' </summary>
    Function JobTrimReceiptHelp(ByVal DefText As String, ByVal StrCond As String) As JobFabGrType

        ReDim StrColName(14)
        ReDim StrColCap(14)
        ReDim StrColWidth(14)

        StrColName(0) = "Recsno"
        StrColName(1) = "RecNO"
        StrColName(2) = "RecDt"
        StrColName(3) = "DcDt"
        StrColName(4) = "DCNO"
        StrColName(5) = "Remarks"

        StrColName(6) = "IpoNo"
        StrColName(7) = "PONO"
        StrColName(8) = "OrderNo"
        StrColName(9) = "Buyer"
        StrColName(10) = "Buyerid"

        StrColName(11) = "Company"
        StrColName(12) = "CompanyId"
        StrColName(13) = "Rectype"
        StrColName(14) = "GateNo"

        ' The first column is captioned GrNo here instead of Recsno, though it holds the same
        ' RecsNo value.
        StrColCap(0) = "GrNo"
        StrColCap(1) = "RecNO"
        StrColCap(2) = "RecDt"
        StrColCap(3) = "DcDt"
        StrColCap(4) = "DCNO"
        StrColCap(5) = "Remarks"

        StrColCap(6) = "IpoNo"
        StrColCap(7) = "PONO"
        StrColCap(8) = "OrderNo"
        StrColCap(9) = "Buyer"
        StrColCap(10) = "Buyerid"

        StrColCap(11) = "Company"
        StrColCap(12) = "CompanyId"
        StrColCap(13) = "Rectype"
        StrColCap(14) = "GateNo"

        StrColWidth(0) = 50
        StrColWidth(1) = 0
        StrColWidth(2) = 150
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100

        StrColWidth(6) = 60
        StrColWidth(7) = 0
        StrColWidth(8) = 60
        StrColWidth(9) = 100
        StrColWidth(10) = 0

        StrColWidth(11) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0

        ' GateNo is selected as the constant '' so the grid has all fifteen named columns. As a
        ' result, Jt.GateNo always comes back as an empty string.
        HelpQry = " Select R.RecsNo,R.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt,  " & _
" R.DCNO,R.Remarks as Remarks,O.IpoNo,R.PONO,O.OrderNo,O.Buyer,O.Buyerid,K.Company,K.CompanyId,R.RecType,'' as GateNo " & _
        " from qrybookedorders as O,tblTrimRecHdr as R,kvcompanyunit as K " & _
        " where R.RecType in ('J','B') and O.OrderID = R.PoNo  " & _
" and R.UnitId = K.CompanyId and R.UnitType = K.Type " & _
StrCond & " order by R.RecNo Desc "
        Dim frmH As New frmHelp
        Dim Jt As JobFabGrType
        If frmH.PopulateControls(0, "Trim Receipt Help", 1, Trim(DefText), True) = True Then frmH.ShowDialog()
        Try
            If HelpDT.Rows.Count Then
                Jt.ret = True
                ' Name lookup ignores case, so "REcsNo" still finds the RecsNo column.
                Jt.RecSno = Val(HelpDT.Rows(0).Item("REcsNo"))
                Jt.RecNo = Val(HelpDT.Rows(0).Item("RecNo"))
                Jt.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                Jt.DcDt = Trim(HelpDT.Rows(0).Item("DcDt"))
                Jt.DcNo = CStr(Val(HelpDT.Rows(0).Item("DcNo")))
                Jt.remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                Jt.IpoNo = CStr(Val(HelpDT.Rows(0).Item("IPONO")))
                Jt.OrderId = CStr(Val(HelpDT.Rows(0).Item("PONO")))
                Jt.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo"))
                Jt.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                Jt.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                Jt.Company = Trim(HelpDT.Rows(0).Item("Company"))
                Jt.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))
                Jt.RecType = Trim(HelpDT.Rows(0).Item("RecType"))
                Jt.GateNo = Trim(HelpDT.Rows(0).Item("GateNo"))
            End If
        Catch ex As Exception
            Jt = New JobFabGrType
            MsgBox(ex.ToString)
        End Try
        Return Jt
    End Function

    ''' <summary>
    ''' Returns a style picked from orders joined to their header and buying agent. Distinct lists
    ''' each StyleNo once. StrCond follows the join conditions and must start with " And".
    ''' </summary>
    Function Stylehelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "") As StyleType
        ' Two slots are allocated, but only slot 0 is used, for the single StyleNo column shown
        ' 520 wide.
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)

        StrColName(0) = "StyleNo"
        StrColCap(0) = "Style"
        StrColWidth(0) = 520

        HelpQry = "Select Distinct OH.StyleNo From tblOrderDtl as OD, BuyAgent as BM ,tblorderHdr as OH where OD.BuyerId=BM.BuyerId and OD.ipono=OH.ipono " & StrCond & " Order by StyleNo"

        Dim frmH As New frmHelp
        Dim St As StyleType
        If frmH.PopulateControls(0, "Style Help", 1, Trim(StrDeftext), True) = True Then frmH.ShowDialog()

        Try
            If HelpDT.Rows.Count Then
                ' StyleNo is assigned without Trim, so trailing spaces stored in it are kept. On
                ' failure the Catch leaves St as it was, without resetting it as the receipt
                ' lookups do.
                St.style = HelpDT.Rows(0).Item("StyleNo")
                St.ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return St
    End Function
End Class
