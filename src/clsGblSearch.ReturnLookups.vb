Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Shows a picker of fabric returns and hands back the chosen one as a FabRetType. The shared
    ''' column arrays and HelpQry are filled first, then frmHelp is shown, and the result is copied
    ''' from row 0 of HelpDT once the dialog closes. Ret ends True only when HelpDT has a row and
    ''' every field copies without error.
    ''' </summary>
    Public Function MultiFabRetHelp(ByVal DefText As String, ByVal StrCond As String) As FabRetType
        ' ReDim (13) gives 14 slots, indices 0 to 13. Entries 0 to 11 are filled below, and the
        ' three arrays describe one column at each shared index.
        ReDim StrColName(13)
        ReDim StrColCap(13)
        ReDim StrColWidth(13)
        StrColName(0) = "RetsNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "RetNO"
        StrColName(3) = "RetDt"
        StrColName(4) = "Vendor"
        StrColName(5) = "VendorId"
        StrColName(6) = "RecsNo"
        StrColName(7) = "RecNo"
        StrColName(8) = "Purpose"
        StrColName(9) = "Company"
        StrColName(10) = "CompanyID"
        StrColName(11) = "RecDt"

        StrColCap(0) = "RetNo"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "RetNo"
        StrColCap(3) = "RetDt"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "VendorID"
        StrColCap(6) = "RecNo"
        StrColCap(7) = "RecNO"
        StrColCap(8) = "Purpose"
        StrColCap(9) = "Company"
        StrColCap(10) = "CompanyID"
        StrColCap(11) = "RecDt"

        ' Several columns get width 0, such as Finyear, RetNO, VendorId and RecDt. They are still
        ' selected, and all of them except Finyear are copied into the result below.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 150
        StrColWidth(4) = 200
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        StrColWidth(10) = 0
        StrColWidth(11) = 0

        ' The comma-separated tables and the WHERE equalities act as inner joins, so a return is
        ' listed only when its receipt, order, vendor and company rows all exist. tblFabRecDtl
        ' gives one row per receipt line, and Distinct folds those repeats into one row per
        ' return. StrCond is pasted between the join conditions and ORDER BY, so it must be empty
        ' or start with " and". Style 103 turns RetDt and RecDt into dd/mm/yyyy text.
        HelpQry = " Select Distinct T.RetsNo,T.Finyear,RetNo,convert(char(10),T.RetDt,103) as RetDt,G.AccName as Vendor,G.AccID as vendorID, " & _
                 " H.RecsNo,D.RecNo, T.Purpose, C.Company, C.CompanyID,convert(varchar(10),H.RecDt,103) as RecDt " & _
                 " from tblFabRethdr T,tblFabPurhdr P,tblFabRecDtl D,tblGenMst G,tblCompanyMst C,tblFabRechdr H " & _
                 " Where D.RecNo = T.RecNo And D.PONO = P.PONO And P.VendorId = G.AccID And P.CompanyID = C.CompanyId " & _
                 " and H.RecNo=d.RecNo " & StrCond & " Order by RetNo Desc"
        Dim frmH As New frmHelp
        Dim RetVal As Boolean
        ' PopulateControls gets the title and the trimmed default text. The dialog is shown only
        ' when it returns True; otherwise HelpDT is read as it already stands.
        RetVal = frmH.PopulateControls(0, "Fabric Return Help", 1, Trim(DefText), True)
        If RetVal = True Then frmH.ShowDialog()
        ' The form is disposed before the result is read, so the selection is taken from HelpDT
        ' and not from the form.
        frmH.Dispose()
        Try
            ' Only row 0 is used. With no rows nothing is assigned, so Ret keeps the structure
            ' default of False.
            If HelpDT.Rows.Count <> 0 Then
                MultiFabRetHelp.Ret = True
                ' Column lookup by name falls back to a case-insensitive match, so "Retsno" finds
                ' RetsNo. Val keeps the leading number of the text: "0045" gives 45, and "12A"
                ' gives 12.
                MultiFabRetHelp.RetSno = Val(HelpDT.Rows(0).Item("Retsno"))
                MultiFabRetHelp.RetNo = Val(HelpDT.Rows(0).Item("RetNO"))
                MultiFabRetHelp.RecSno = Val(HelpDT.Rows(0).Item("recsNo"))
                MultiFabRetHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNO"))
                ' Trim converts the cell to String. A NULL cell throws here and sends control to
                ' the catch.
                MultiFabRetHelp.RetDt = Trim(HelpDT.Rows(0).Item("RetDt"))
                MultiFabRetHelp.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                MultiFabRetHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                MultiFabRetHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                MultiFabRetHelp.CompanyID = Val(HelpDT.Rows(0).Item("CompanyID"))
                MultiFabRetHelp.Purpose = Trim(HelpDT.Rows(0).Item("Purpose"))
                MultiFabRetHelp.RecDt = Trim(HelpDT.Rows(0).Item("Recdt"))

            End If
        Catch ex As Exception
            ' A failure part way through sets Ret back to False, but fields assigned before the
            ' failing one keep their values. For example, a NULL Purpose leaves RetSno through
            ' CompanyID already set.
            MultiFabRetHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Same flow as MultiFabRetHelp, but each row also carries the purchase order's PurNo, PONO and
    ''' PoType, and carries no Finyear or receipt date.
    ''' </summary>
    Public Function FabRetHelp(ByVal DefText As String, ByVal StrCond As String) As FabRetType
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)
        StrColName(0) = "RetsNo"
        StrColName(1) = "RetNO"
        StrColName(2) = "RetDt"
        StrColName(3) = "Vendor"
        StrColName(4) = "VendorId"
        StrColName(5) = "PurNo"
        StrColName(6) = "PONO"
        StrColName(7) = "RecsNo"
        StrColName(8) = "RecNo"
        StrColName(9) = "Purpose"
        StrColName(10) = "Company"
        StrColName(11) = "CompanyID"
        StrColName(12) = "Potype"

        StrColCap(0) = "RetNo"
        StrColCap(1) = "RetNo"
        StrColCap(2) = "RetDt"
        StrColCap(3) = "Vendor"
        StrColCap(4) = "VendorID"
        StrColCap(5) = "PoNo"
        StrColCap(6) = "PONO"
        StrColCap(7) = "RecNo"
        StrColCap(8) = "RecNO"
        StrColCap(9) = "Purpose"
        StrColCap(10) = "Company"
        StrColCap(11) = "CompanyID"
        StrColCap(12) = "Potype"

        StrColWidth(0) = 50
        StrColWidth(1) = 0
        StrColWidth(2) = 200
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 0
        StrColWidth(9) = 0

        ' There is no Distinct here. D is the receipt header, so one row comes back for each match
        ' of return, receipt, order, vendor and company. RecSno is selected as D.RecSno and read
        ' back below under the name "RecsNo", which matches because name lookup ignores case.
        ' StrCond follows the same " and ..." rule as in MultiFabRetHelp.
        HelpQry = " Select RetsNo,RetNo,convert(char(10),T.RetDt,103) as RetDt,G.AccName as Vendor,G.AccID as vendorID, " & _
          " P.PurNo,P.PONO,D.RecSno,D.RecNo,T.Purpose,C.Company,C.CompanyID,P.PoType " & _
          " from tblFabRethdr T,tblFabPurhdr P,tblFabRecHdr D,tblGenMst G,tblCompanyMst C " & _
          " Where D.RecNo = T.RecNo And D.PONO = P.PONO And P.VendorId = G.AccID And P.CompanyID = C.CompanyId " & StrCond & " Order by RetNo Desc"

        Dim objfrmhlp As New frmHelp
        Dim retval As Boolean
        ' The picker title is the same as in MultiFabRetHelp, so only the columns and the query
        ' tell the two apart.
        retval = objfrmhlp.PopulateControls(0, "Fabric Return Help", 1, Trim(DefText), True)
        If retval = True Then objfrmhlp.ShowDialog()
        objfrmhlp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabRetHelp.Ret = True
                ' Val converts the numeric columns. Here PurNo is passed through Val, whereas
                ' TrimRetHelp passes it through Trim.
                FabRetHelp.RetSno = Val(HelpDT.Rows(0).Item("RetSNo"))
                FabRetHelp.RetNo = Val(HelpDT.Rows(0).Item("RetNO"))
                FabRetHelp.PurNo = Val(HelpDT.Rows(0).Item("PurNo"))
                FabRetHelp.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                FabRetHelp.RecSno = Val(HelpDT.Rows(0).Item("RecsNo"))
                FabRetHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNO"))
                FabRetHelp.RetDt = Trim(HelpDT.Rows(0).Item("RetDt"))
                FabRetHelp.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                FabRetHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                FabRetHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                FabRetHelp.CompanyID = Val(HelpDT.Rows(0).Item("CompanyID"))
                FabRetHelp.Purpose = Trim(HelpDT.Rows(0).Item("Purpose"))
                FabRetHelp.PoType = Trim(HelpDT.Rows(0).Item("Potype"))


            End If
        Catch ex As Exception
            ' As in MultiFabRetHelp, a failure sets Ret to False but keeps the fields assigned
            ' before it.
            FabRetHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Trim counterpart of MultiFabRetHelp. It uses the same joins over the tblTrim tables and also
    ''' returns the order's PoType in each row.
    ''' </summary>
    Public Function MultiTrimRetHelp(ByVal DefText As String, ByVal StrCond As String) As TrimRetType
        ReDim StrColName(14)
        ReDim StrColCap(14)
        ReDim StrColWidth(14)
        StrColName(0) = "Retsno"
        StrColName(1) = "Finyear"
        StrColName(2) = "RetNO"
        StrColName(3) = "RetDt"
        StrColName(4) = "Vendor"
        StrColName(5) = "VendorId"
        StrColName(6) = "RecsNo"
        StrColName(7) = "RecNo"
        StrColName(8) = "Purpose"
        StrColName(9) = "Company"
        StrColName(10) = "CompanyID"
        StrColName(11) = "Potype"
        StrColName(12) = "RecDt"

        StrColCap(0) = "RetNo"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "RetNo"
        StrColCap(3) = "RetDt"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "VendorID"
        StrColCap(6) = "RecNO"
        StrColCap(7) = "RecNo"
        StrColCap(8) = "Purpose"
        StrColCap(9) = "Company"
        StrColCap(10) = "CompanyID"
        StrColCap(11) = "Potype"
        StrColCap(12) = "RecDt"

        ' Only Retsno, RetNO, RetDt and RecsNo get a non-zero width. The other columns are fetched
        ' with width 0, and all of them except Finyear are still copied into the result.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 150
        StrColWidth(3) = 200
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0

        ' R is the receipt header, joined to the detail rows D on RecNo, so RecDt comes from the
        ' header while Distinct removes the per-line duplicates. StrCond again must be empty or
        ' begin with " And".
        HelpQry = " Select Distinct t.RetsNo,T.Finyear,RetNo,convert(char(10),T.RetDt,103) as RetDt,G.AccName as Vendor,G.AccID as vendorID, " & _
                  " R.RecsNo,D.RecNo, T.Purpose, C.Company, C.CompanyID, P.PoType,convert(Varchar(10),R.RecDt,103) as RecDt " & _
                  " from tblTrimRethdr T,tblTrimPurhdr P,tblTrimRecDtl D,tblGenMst G,tblCompanyMst C,tblTrimRechdr R  " & _
                  " Where D.RecNo = T.RecNo And D.PONO = P.PONO And P.VendorId = G.AccID And P.CompanyID = C.CompanyId " & _
                  " And R.RecNo=D.RecNO " & StrCond & " order by RetNo Desc "

        Dim objfrmhlp As New frmHelp
        Dim retval As Boolean
        retval = objfrmhlp.PopulateControls(0, "Trim Return Help", 1, Trim(DefText), True)
        If retval = True Then objfrmhlp.ShowDialog()
        objfrmhlp.Dispose()
        Try
            ' Only row 0 is copied. With no rows, Ret stays False and every field keeps its
            ' default.
            If HelpDT.Rows.Count <> 0 Then
                MultiTrimRetHelp.Ret = True
                MultiTrimRetHelp.RetsNo = Val(HelpDT.Rows(0).Item("RetsNo"))
                MultiTrimRetHelp.RetNo = Val(HelpDT.Rows(0).Item("RetNO"))
                MultiTrimRetHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNO"))
                MultiTrimRetHelp.RecsNo = Val(HelpDT.Rows(0).Item("RecsNo"))
                MultiTrimRetHelp.RetDt = Trim(HelpDT.Rows(0).Item("RetDt"))
                MultiTrimRetHelp.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                MultiTrimRetHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                MultiTrimRetHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                MultiTrimRetHelp.CompanyID = Val(HelpDT.Rows(0).Item("CompanyID"))
                MultiTrimRetHelp.Purpose = Trim(HelpDT.Rows(0).Item("Purpose"))
                MultiTrimRetHelp.PoType = Trim(HelpDT.Rows(0).Item("Potype"))
                MultiTrimRetHelp.RecDt = Trim(HelpDT.Rows(0).Item("Recdt"))


            End If
        Catch ex As Exception
            ' Ret is reset after a partial copy, as in the fabric methods, so the caller should
            ' check Ret before trusting any field.
            MultiTrimRetHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Single-return trim picker. It joins the return to the receipt header and its purchase order,
    ''' and also returns the order's PONO, PoType and PurNo along with the return and receipt
    ''' numbers.
    ''' </summary>
    Public Function TrimRetHelp(ByVal DefText As String, ByVal StrCond As String) As TrimRetType
        ReDim StrColName(14)
        ReDim StrColCap(14)
        ReDim StrColWidth(14)
        StrColName(0) = "RetSNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "RetNO"
        StrColName(3) = "RetDt"
        StrColName(4) = "Vendor"
        StrColName(5) = "VendorId"
        StrColName(6) = "PONO"
        StrColName(7) = "RecsNo"
        StrColName(8) = "RecNo"
        StrColName(9) = "Purpose"
        StrColName(10) = "Company"
        StrColName(11) = "CompanyID"
        StrColName(12) = "Potype"
        StrColName(13) = "PurNo"

        StrColCap(0) = "RetsNo"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "RetNo"
        StrColCap(3) = "RetDt"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "VendorID"
        StrColCap(6) = "PONO"
        StrColCap(7) = "RecsNO"
        StrColCap(8) = "RecNo"
        StrColCap(9) = "Purpose"
        StrColCap(10) = "Company"
        StrColCap(11) = "CompanyID"
        StrColCap(12) = "Potype"
        StrColCap(13) = "PurNo"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 150
        StrColWidth(4) = 200
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 0
        StrColWidth(9) = 80
        StrColWidth(10) = 0
        StrColWidth(11) = 180
        StrColWidth(12) = 0
        StrColWidth(13) = 100

        ' Without Distinct, each matching header combination gives one line. RetSNo is selected
        ' and read back below as "RetsNo", which relies on the case-insensitive name lookup.
        ' StrCond sits before ORDER BY, so it must be empty or begin with " And".
        HelpQry = " Select RetSNo,T.Finyear,RetNo,convert(char(10),T.RetDt,103) as RetDt,G.AccName as Vendor,G.AccID as vendorID, " & _
          " P.PONO,D.RecsNo, D.RecNo, T.Purpose, C.Company, C.CompanyID, P.PoType,P.PurNo " & _
          " from tblTrimRethdr T,tblTrimPurhdr P,tblTrimRecHdr D,tblGenMst G,tblCompanyMst C " & _
          " Where D.RecNo = T.RecNo And D.PONO = P.PONO And P.VendorId = G.AccID And P.CompanyID = C.CompanyId " & StrCond & " Order by RetNo Desc "

        Dim objfrmhlp As New frmHelp
        Dim retval As Boolean
        retval = objfrmhlp.PopulateControls(0, "Trim Return Help", 1, Trim(DefText), True)
        If retval = True Then objfrmhlp.ShowDialog()
        objfrmhlp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimRetHelp.Ret = True
                ' RetsNo, RetNo, PONO and the receipt numbers go through Val, so a NULL or
                ' non-numeric prefix gives 0 rather than text.
                TrimRetHelp.RetsNo = Val(HelpDT.Rows(0).Item("RetsNo"))
                TrimRetHelp.RetNo = Val(HelpDT.Rows(0).Item("RetNO"))
                TrimRetHelp.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                TrimRetHelp.RecsNo = Val(HelpDT.Rows(0).Item("RecsNo"))
                TrimRetHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNO"))
                TrimRetHelp.RetDt = Trim(HelpDT.Rows(0).Item("RetDt"))
                TrimRetHelp.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                TrimRetHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                TrimRetHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                TrimRetHelp.CompanyID = Val(HelpDT.Rows(0).Item("CompanyID"))
                TrimRetHelp.Purpose = Trim(HelpDT.Rows(0).Item("Purpose"))
                TrimRetHelp.PoType = Trim(HelpDT.Rows(0).Item("Potype"))
                ' PurNo goes through Trim rather than Val, unlike in FabRetHelp, so a NULL here
                ' throws like the other trimmed columns.
                TrimRetHelp.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))

            End If
        Catch ex As Exception
            ' As in the other methods, Ret becomes False on failure while the fields copied before
            ' the error keep their values.
            TrimRetHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
