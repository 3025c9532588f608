' Offers three lookup dialogs for quality-check records, two over fabric receipts and one over
' trim receipts, each returning the first row the user ends up with as a typed structure. Each
' method lays out its grid columns in the shared StrColName, StrColCap and StrColWidth arrays and
' puts its SQL in HelpQry, then creates a frmHelp, and finally copies row 0 of HelpDT into its
' result. PopulateControls receives only a mode, a title, the default text and flags, not the
' query or the columns, so those travel through the shared fields set just before it. Every call
' rebuilds all of this shared state, so one lookup's layout never carries into the next.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Partial Public Class clsGblSearch


    ''' <summary>
    ''' Type chooses the query: 1 lists purchase-based receipts joined through the fabric spec, 2
    ''' lists order-based receipts with the vendor and purchase fields filled by constants, and any
    ''' other value lists purchase-based receipts without the spec join. StrCond is pasted straight
    ''' into the WHERE clause after the last join predicate, so it must be empty or begin with
    ''' "And".
    ''' </summary>
    Public Function FabQcHelp(ByVal Type As Long, ByVal DefText As String, ByVal StrCond As String) As FabQcType
        Dim co As frmHelp

        ' ReDim without Preserve discards the previous lookup's arrays; an upper bound of 14 gives
        ' 15 slots, one for each name below. Width 14 is never assigned, so it keeps the default
        ' value the ReDim gives it.
        ReDim StrColName(14)
        ReDim StrColCap(14)
        ReDim StrColWidth(14)

        StrColName(0) = "QcSNo"
        StrColName(1) = "QcNO"
        StrColName(2) = "QcDt"
        StrColName(3) = "G.AccName"
        StrColName(4) = "VendorId"
        StrColName(5) = "Remarks"
        StrColName(6) = "RecSNo"
        StrColName(7) = "RecNO"
        StrColName(8) = "RecDt"
        StrColName(9) = "DcDt"
        StrColName(10) = "PurNo"
        StrColName(11) = "PoNo"
        StrColName(12) = "PoType"
        StrColName(13) = "Tounit"
        StrColName(14) = "company"

        StrColCap(0) = "QcPass No"
        StrColCap(1) = "QcNO"
        StrColCap(2) = "QcDt"
        StrColCap(3) = "Vendor"
        StrColCap(4) = "VendorID"
        StrColCap(5) = "Remarks"
        StrColCap(6) = "RecNo"
        StrColCap(7) = "RecNo"
        StrColCap(8) = "RecDt"
        StrColCap(9) = "DcDt"
        StrColCap(10) = "PurNo"
        StrColCap(11) = "PONO"
        StrColCap(12) = "PoType"
        StrColCap(13) = "ToUnit"
        StrColCap(14) = "Company"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0

        ' When the caller already filters on the vendor account, the vendor column gets width 0.
        ' For example, StrCond " And G.AccID=12" contains "accid", so the width is 0; an empty
        ' StrCond gives 100. CompareMethod.Text already ignores case, so the LCase does not change
        ' the result.
        If InStr(LCase(StrCond), "accid", CompareMethod.Text) > 0 Then StrColWidth(3) = 0 Else StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0

        ' Uses the same test as the vendor column: a condition that mentions tounit sets the
        ' company-unit column width to 0.
        If InStr(LCase(StrCond), "tounit", CompareMethod.Text) > 0 Then StrColWidth(13) = 0 Else StrColWidth(13) = 100
        If Type = 1 Then
            ' convert(...,103) makes SQL Server return each date as dd/mm/yyyy text, which is why
            ' the dates are later read with Trim. RecType='R' comes after StrCond, so the caller's
            ' condition cannot drop it.
            HelpQry = " Select Distinct QcSNo,QcNo,convert(char(10),QcDt,103) as QcDt, " & _
             "G.AccName as Vendor,G.AccID as VendorID,Q.Remarks,R.RecSno, " & _
             " R.RecNo,convert(char(10),R.RecDt,103) as RecDt, " & _
             " convert(char(10),R.DcDt,103) as DcDt,P.PurNo,P.PoNo,PoType,P.CompanyID as toUnit,C.Company " & _
             "     from tblFabqchdr Q,tblFabRecHdr R,tblFabPurhdr P,tblFabPurDtl PD,tblFabSpec S, " & _
             " tblGenMSt G,tblCompanyMst C  Where Q.RecNo = R.RecNo And " & _
             " R.PoNo = P.PONO And P.VendorId = G.AccID And C.CompanyID = P.CompanyID  And s.SpNo=Pd.SpNo and P.PoNo=PD.PoNo " & StrCond & " " & _
             " And RecType='R' Order by QcNo Desc "

        ElseIf Type = 2 Then
            ' Here R.PoNo holds an order id matched to the spec's OrderID. Vendor, VendorID, PurNo
            ' and PoNo are constants, so the result carries an empty vendor, 0 for VendorId and
            ' PONO, and PoType "J". Company comes from the order detail rather than a purchase
            ' header.
            HelpQry = " Select Distinct QcsNo,QcNo,convert(char(10),QcDt,103) as QcDt, " & _
             " '' as Vendor,0 as VendorID,Q.Remarks,r.RecsNo,R.RecNo,convert(char(10),R.RecDt,103) as RecDt," & _
             " convert(char(10),R.DcDt,103) as DcDt,'' as PurNo,0 as PoNo,'J' as PoType,C.CompanyId as toUnit, " & _
             " C.Company from tblFabqchdr Q,tblFabRecHdr R,tblFabSPec S,tblORderDtl O, " & _
             " tblCompanyMst C  Where Q.RecNo = R.RecNo  " & _
             " And s.OrderID=O.OrderId and R.PoNo = S.orderID And C.CompanyID = O.CompanyID " & StrCond & " " & _
             " Order by QcNo Desc "

        Else
            ' Returns the same columns as Type 1, but without tblFabSpec and the SpNo join.
            HelpQry = " Select Distinct QcSNo,QcNo,convert(char(10),QcDt,103) as QcDt, " & _
           "G.AccName as Vendor,G.AccID as VendorID,Q.Remarks,  R.RecSNo,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, " & _
           " convert(char(10),R.DcDt,103) as DcDt,P.PurNo,P.PoNo,PoType,P.CompanyId as toUnit,C.Company  " & _
           " from tblFabqchdr Q,tblFabRecHdr R,tblFabPurhdr P,tblFabPurDtl PD, " & _
            " tblGenMSt G,tblCompanyMst C  Where Q.RecNo = R.RecNo And  " & _
            " R.PoNo = P.PONO And P.VendorId = G.AccID And C.CompanyID = P.CompanyID  and P.PoNo=PD.PoNo " & StrCond & _
            " And RecType='R' Order by QcNo Desc "
        End If

        co = New frmHelp
        ' HelpDT is read below whether or not the dialog was shown, so the result reflects
        ' whatever PopulateControls or the dialog left in it.
        If co.PopulateControls(0, "Fabric QC Help", 1, Trim(DefText), True) = True Then
            co.ShowDialog()
        End If
        Try
            ' Ret is set only when a row exists, so callers must test it before using the other
            ' fields. If a field read fails after this point, Ret is set back to False.
            If Not (HelpDT.Rows.Count = 0) Then
                FabQcHelp.Ret = True
                ' Here QcSno is stored as trimmed text. The other two lookups pass it through Val
                ' instead.
                FabQcHelp.QcSno = Trim(HelpDT.Rows(0).Item("QcSNo"))
                ' Val keeps only a leading number, so "125" gives 125 and a non-numeric value
                ' gives 0 without raising an error.
                FabQcHelp.QcNo = Val(HelpDT.Rows(0).Item("QcNO"))
                FabQcHelp.QcDt = Trim(HelpDT.Rows(0).Item("QcDt"))
                FabQcHelp.DcDt = Trim(HelpDT.Rows(0).Item("DcDt"))
                FabQcHelp.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                ' Vendor is read by position 3, not by name, so it depends on the column order of
                ' HelpDT. Reordering the select list moves a different value into this field.
                FabQcHelp.Vendor = Trim(HelpDT.Rows(0).Item(3))
                FabQcHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                FabQcHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                FabQcHelp.Purno = Trim(HelpDT.Rows(0).Item("PurNo"))
                FabQcHelp.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                FabQcHelp.RecSNo = Trim(HelpDT.Rows(0).Item("RecSno"))
                FabQcHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNo"))
                FabQcHelp.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                FabQcHelp.ToUnit = Val(HelpDT.Rows(0).Item("ToUnit"))
                FabQcHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
            End If
        Catch ex As Exception
            ' Fields assigned before the failing read keep their values, so only Ret marks the
            ' result as unusable. A database null in a field read with Trim cannot convert to
            ' String and ends up here.
            FabQcHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Performs the fabric lookup with the financial year added. Receipt dates come from the
    ''' receipt header joined through receipt detail, and StrCond is appended as the final WHERE
    ''' predicate before the ORDER BY.
    ''' </summary>
    Public Function MultiFabQcHelp(ByVal DefText As String, ByVal StrCond As String) As FabQcType

        Dim co As frmHelp
        ' The bound of 15 gives 16 slots, but names and captions are filled only up to index 14.
        ' Widths 13 to 15 are never assigned.
        ReDim StrColName(15)
        ReDim StrColCap(15)
        ReDim StrColWidth(15)

        StrColName(0) = "QcsNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "QcNO"
        StrColName(3) = "QcDt"
        StrColName(4) = "G.AccName"
        StrColName(5) = "VendorId"
        StrColName(6) = "Remarks"
        StrColName(7) = "RecsNo"
        StrColName(8) = "RecNO"
        StrColName(9) = "RecDt"
        StrColName(10) = "DcDt"
        StrColName(11) = "PONO"
        StrColName(12) = "PoType"
        StrColName(13) = "ToUnit"
        StrColName(14) = "Company"

        StrColCap(0) = "Qc No"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "QcNO"
        StrColCap(3) = "QcDt"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "VendorID"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "RecNo"
        StrColCap(8) = "RecNo"
        StrColCap(9) = "RecDt"
        StrColCap(10) = "DcDt"
        StrColCap(11) = "PONO"
        StrColCap(12) = "PoType"
        StrColCap(13) = "ToUnit"
        StrColCap(14) = "company"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 150
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 50
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 150


        ' PoNo is the constant '', so PONO comes back as 0 through Val. The select has no PurNo
        ' column, so the result's Purno field is left unset.
        HelpQry = " Select Distinct QcsNo,Q.Finyear,QcNo,convert(char(10),QcDt,103) as QcDt," & _
            "G.AccName as Vendor,G.AccID as VendorID, " & _
            " Q.Remarks,h.RecsNo,R.RecNo,convert(char(10),H.RecDt,103) as RecDt, " & _
            " convert(char(10),H.DcDt,103) as DcDt,'' as PoNo,PH.PoType,PH.CompanyID as ToUnit,C.company " & _
            " from tblFabqchdr Q,tblFabRecDtl R,tblFabPurDtl P,tblGenMSt G,tblFabRechdr H,tblFabPurhdr PH,tblCompanyMst C  " & _
            " Where Q.RecNo = R.RecNo And R.PoNo = P.PONO And H.RecNo = r.RecNo And Ph.PoNo = R.PoNo  and PH.PoNo=P.PoNo  and Ph.VendorID=g.AccID And C.CompanyID=PH.companyID " & StrCond & " Order by QcNo Desc"

        co = New frmHelp
        If co.PopulateControls(0, "Fabric QC Help", 1, Trim(DefText), True) = True Then
            co.ShowDialog()
        End If
        Try
            If Not (HelpDT.Rows.Count = 0) Then
                MultiFabQcHelp.Ret = True
                ' Unlike FabQcHelp, QcSno and RecSNo are converted with Val here, so non-numeric
                ' text becomes 0.
                MultiFabQcHelp.QcSno = Val(HelpDT.Rows(0).Item("QcSNo"))
                MultiFabQcHelp.QcNo = Val(HelpDT.Rows(0).Item("QcNO"))
                MultiFabQcHelp.QcDt = Trim(HelpDT.Rows(0).Item("QcDt"))
                MultiFabQcHelp.DcDt = Trim(HelpDT.Rows(0).Item("DcDt"))
                MultiFabQcHelp.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                ' Because Finyear shifts the columns by one, the vendor name is at position 4
                ' here.
                MultiFabQcHelp.Vendor = Trim(HelpDT.Rows(0).Item(4))
                MultiFabQcHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                MultiFabQcHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                MultiFabQcHelp.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                MultiFabQcHelp.RecSNo = Val(HelpDT.Rows(0).Item("RecSNo"))
                MultiFabQcHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNo"))
                MultiFabQcHelp.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                MultiFabQcHelp.ToUnit = Val(HelpDT.Rows(0).Item("ToUnit"))
                MultiFabQcHelp.Company = Trim(HelpDT.Rows(0).Item("company"))

            End If
        Catch ex As Exception
            MultiFabQcHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Performs the trim lookup. Its result type is TrimQcType, and PoNo, PoType and PurNo are
    ''' returned as the constants 0, "R" and "". The company is joined on the purchase header's
    ''' ToUnit, so ToUnit and Company describe the same unit.
    ''' </summary>
    Public Function MultiTrimQcHelp(ByVal DefText As String, ByVal StrCond As String) As TrimQcType
        Dim co As frmHelp

        ' All 16 slots, 0 to 15, are filled below for names, captions and widths.
        ReDim StrColName(15)
        ReDim StrColCap(15)
        ReDim StrColWidth(15)

        StrColName(0) = "QcSNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "QcNO"
        StrColName(3) = "QcDt"
        StrColName(4) = "G.AccName"
        StrColName(5) = "VendorId"
        StrColName(6) = "Remarks"
        StrColName(7) = "Recsno"
        StrColName(8) = "R.RecNO"
        StrColName(9) = "RecDt"
        StrColName(10) = "DcDt"
        StrColName(11) = "PONO"
        StrColName(12) = "PoType"
        StrColName(13) = "PurNo"
        StrColName(14) = "Tounit"
        StrColName(15) = "company"

        StrColCap(0) = "QcNo"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "QcNO"
        StrColCap(3) = "QcDt"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "VendorID"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "RecNo"
        StrColCap(8) = "recNo"
        StrColCap(9) = "RecDt"
        StrColCap(10) = "DcDt"
        StrColCap(11) = "PONO"
        StrColCap(12) = "PoType"
        StrColCap(13) = "PurNo"
        StrColCap(14) = "ToUnit"
        StrColCap(15) = "Company"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 50
        StrColWidth(4) = 50
        StrColWidth(5) = 150
        StrColWidth(6) = 0
        StrColWidth(7) = 200
        StrColWidth(8) = 50
        StrColWidth(9) = 50
        StrColWidth(10) = 50
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 150

        ' Receipt detail D links each receipt to its purchase order, so a receipt covering several
        ' orders can produce several rows. DISTINCT collapses them only when every selected value
        ' matches. StrCond & "" adds nothing, and the caller's condition is followed directly by
        ' the ORDER BY.
        HelpQry = " Select Distinct QcsNo,Q.Finyear,QcNo,convert(char(10),QcDt,103) as QcDt," & _
          "G.AccName as Vendor,G.AccID as VendorID,Q.Remarks,r.recsNo," & _
          "R.RecNo, convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) " & _
          "as DcDt,0 as PoNo,'R' as PoType,'' as PurNo,P.ToUnit,C.Company from tblTrimqchdr Q,tblTrimRecHdr R,tblTrimPurhdr P,tblGenMSt G,tblTrimRecDtl D,tblCompanyMst C" & _
          "  Where Q.RecNo = R.RecNo And D.PoNo = P.PONO And P.VendorId = G.AccID" & _
          " And R.RecNo=D.RecNo and C.CompanyID=P.TOUnit " & StrCond & "" & _
          " Order by QcNo Desc"


        co = New frmHelp
        If co.PopulateControls(0, "Fabric QC Help", 1, Trim(DefText), True) = True Then
            co.ShowDialog()
        End If
        Try
            If Not (HelpDT.Rows.Count = 0) Then
                MultiTrimQcHelp.Ret = True
                MultiTrimQcHelp.QcSNo = Val(HelpDT.Rows(0).Item("QcsNo"))
                MultiTrimQcHelp.RecsNo = Val(HelpDT.Rows(0).Item("recsNo"))
                MultiTrimQcHelp.QcNo = Val(HelpDT.Rows(0).Item("QcNO"))
                MultiTrimQcHelp.QcDt = Trim(HelpDT.Rows(0).Item("QcDt"))
                MultiTrimQcHelp.DcDt = Trim(HelpDT.Rows(0).Item("DcDt"))
                MultiTrimQcHelp.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                ' Vendor is read by position 4, which is the alias Vendor after QcsNo, Finyear,
                ' QcNo and QcDt.
                MultiTrimQcHelp.Vendor = Trim(HelpDT.Rows(0).Item(4))
                MultiTrimQcHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                MultiTrimQcHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                MultiTrimQcHelp.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                ' RecNo is read by position 8, which is R.RecNo, the ninth item in the select
                ' list, so adding or removing an earlier column changes the value read here.
                MultiTrimQcHelp.RecNo = Val(HelpDT.Rows(0).Item(8))
                MultiTrimQcHelp.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                MultiTrimQcHelp.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                MultiTrimQcHelp.Tounit = Val(HelpDT.Rows(0).Item("ToUnit"))
                MultiTrimQcHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))

            End If
        Catch ex As Exception
            ' As in the other lookups, a failed read leaves fields assigned before it in place,
            ' and only Ret is cleared.
            MultiTrimQcHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
