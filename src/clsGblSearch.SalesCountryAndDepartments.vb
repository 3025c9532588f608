' Lookup dialogs over sales countries, departments, designations, users and fabric purchase
' orders, each returning a small result structure. Every method follows the same order: it sizes
' and fills the shared StrColName, StrColCap and StrColWidth arrays and builds HelpQry. It then
' creates a frmHelp, calls PopulateControls, shows the form only if that returns True, and copies
' the first row of HelpDT into the result. Because the arrays and HelpQry are shared, each call
' overwrites what the previous lookup left there. Option Compare Text makes string comparisons in
' this file ignore case.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Public Class clsGblSearch
#Region "Country Search Methods"
    ''' <summary>
    ''' Result of DepartmentMasterHelp. Ret is False when no row came back.
    ''' </summary>
    Public Structure structDepartment
        Dim Ret As Boolean
        Dim DeptId As Long
        Dim Description As String
    End Structure

    ''' <summary>
    ''' Result of DesignationMasterHelp. ManagFlag is returned even though its column is given width
    ''' 0.
    ''' </summary>
    Public Structure structDesignation
        Dim Ret As Boolean
        Dim DesgId As Long
        Dim Description As String
        Dim ManagFlag As String
    End Structure


    ''' <summary>
    ''' StrCond is appended straight after "where 1 = 1" with no space, so it must begin with a
    ''' space and a connector. For example, " and Active='Y'" gives "where 1 = 1 and Active='Y'
    ''' ORDER BY CountryName Asc". An empty StrCond lists every country.
    ''' </summary>
    Public Function SalesCountryMasterHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal HelpHeading As String = "", Optional ByVal SalesCountryIdsNotIn As String = "") As structSalesCountries
        Dim ret As Boolean
        ' ReDim 3 yields four slots, of which only 0 to 2 are filled.
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        StrColName(0) = "CountryId"
        StrColName(1) = "CountryName"
        StrColName(2) = "Active"
        StrColCap(0) = "Country Id"
        StrColCap(1) = "Country Name"
        StrColCap(2) = "Active"

        StrColWidth(0) = 0
        StrColWidth(1) = 450
        StrColWidth(2) = 100

        HelpQry = " SELECT CountryId, CountryName, Active from tblSalesCountryMst where 1 = 1" & StrCond
        HelpQry = HelpQry & " ORDER BY CountryName Asc"

        Dim h As New frmHelp
        ret = h.PopulateControls(1, HelpHeading, 1, Trim(StrDefText), True)
        ' HelpDT is read below even when the dialog is not shown. A False from PopulateControls
        ' leaves the result to whatever HelpDT already contains.
        If ret = True Then h.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                SalesCountryMasterHelp.Ret = True
                SalesCountryMasterHelp.CountryId = Val(HelpDT.Rows(0).Item("CountryId"))
                SalesCountryMasterHelp.CountryName = Trim(HelpDT.Rows(0).Item("CountryName"))
                SalesCountryMasterHelp.Active = Trim(HelpDT.Rows(0).Item("Active"))
            Else
                SalesCountryMasterHelp.Ret = False
            End If
        Catch ex As Exception
            ' Conversion failures, such as a DBNull in CountryName reaching Trim, are shown in a
            ' message box. Ret may already be True while later fields stay unset.
            MsgBox(ex.ToString())
        End Try
    End Function

    ''' <summary>
    ''' Takes no filter: every department is listed, ordered by description.
    ''' </summary>
    Public Function DepartmentMasterHelp(Optional ByVal StrDefText As String = "", Optional ByVal HelpHeading As String = "", Optional ByVal SalesCountryIdsNotIn As String = "") As structDepartment
        Dim ret As Boolean
        ' Three slots, of which 0 and 1 are filled.
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        StrColName(0) = "Dept_id"
        StrColName(1) = "Description"
        StrColCap(0) = "Department Id"
        StrColCap(1) = "Description"

        StrColWidth(0) = 0
        StrColWidth(1) = 550

        HelpQry = " SELECT Dept_id, Description from tblDepartmentMst where 1 = 1"
        HelpQry = HelpQry & " ORDER BY Description Asc"

        Dim h As New frmHelp
        ret = h.PopulateControls(1, HelpHeading, 1, Trim(StrDefText), True)
        If ret = True Then h.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                DepartmentMasterHelp.Ret = True
                DepartmentMasterHelp.DeptId = Val(HelpDT.Rows(0).Item("Dept_id"))
                DepartmentMasterHelp.Description = Trim(HelpDT.Rows(0).Item("Description"))
            Else
                DepartmentMasterHelp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Function

    Public Function DesignationMasterHelp(Optional ByVal StrDefText As String = "", Optional ByVal HelpHeading As String = "", Optional ByVal SalesCountryIdsNotIn As String = "") As structDesignation
        Dim ret As Boolean
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        StrColName(0) = "Desg_id"
        StrColName(1) = "Description"
        StrColName(2) = "ManagFlag"
        StrColCap(0) = "Designation Id"
        StrColCap(1) = "Description"
        StrColCap(2) = "Manager Flag"


        StrColWidth(0) = 0
        StrColWidth(1) = 550
        StrColWidth(2) = 0

        HelpQry = " SELECT Desg_id, Description,ManagFlag from tblDesignationMst where 1 = 1"
        HelpQry = HelpQry & " ORDER BY Description Asc"

        Dim h As New frmHelp
        ret = h.PopulateControls(1, HelpHeading, 1, Trim(StrDefText), True)
        If ret = True Then h.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                DesignationMasterHelp.Ret = True
                DesignationMasterHelp.DesgId = Val(HelpDT.Rows(0).Item("Desg_id"))
                DesignationMasterHelp.Description = Trim(HelpDT.Rows(0).Item("Description"))
                DesignationMasterHelp.ManagFlag = Trim(HelpDT.Rows(0).Item("ManagFlag"))
            Else
                DesignationMasterHelp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Function


    ''' <summary>
    ''' Lists only the countries assigned to one buyer, joining the assignment table to the country
    ''' master. SalesCountryIdsNotIn carries the buyer id.
    ''' </summary>
    Public Function SalesCountryHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal HelpHeading As String = "", Optional ByVal SalesCountryIdsNotIn As String = "") As structSalesCountries
        Dim ret As Boolean
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        StrColName(0) = "CountryId"
        StrColName(1) = "CountryName"
        StrColName(2) = "Active"
        StrColCap(0) = "Country Id"
        StrColCap(1) = "Country Name"
        StrColCap(2) = "Active"

        StrColWidth(0) = 0
        StrColWidth(1) = 450
        StrColWidth(2) = 100

        ' Val keeps only the leading number. "12" and "12abc" both give BuyerId=12, and an empty
        ' string gives BuyerId=0, so no quoted text from the argument reaches the SQL.
        ' BC.CountryId is qualified because both joined tables have a CountryId column.
        HelpQry = " SELECT BC.CountryId, CountryName, Active from tblCountryAssignDtl as BC,tblSalesCountryMst as CM where 1 = 1 And BC.CountryId=CM.CountryId and BuyerId=" & Val(SalesCountryIdsNotIn)
        HelpQry = HelpQry & " ORDER BY CountryName Asc"

        Dim h As New frmHelp
        ret = h.PopulateControls(1, HelpHeading, 1, Trim(StrDefText), True)
        If ret = True Then h.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                SalesCountryHelp.Ret = True
                SalesCountryHelp.CountryId = Val(HelpDT.Rows(0).Item("CountryId"))
                SalesCountryHelp.CountryName = Trim(HelpDT.Rows(0).Item("CountryName"))
                SalesCountryHelp.Active = Trim(HelpDT.Rows(0).Item("Active"))
            Else
                SalesCountryHelp.Ret = False

            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Function
#End Region

    ''' <summary>
    ''' cbinausr selects users by their Active value, "Y" by default. DefaultIndex is passed as the
    ''' first argument of PopulateControls, where the other lookups pass a constant.
    ''' </summary>
    Public Function UsersHelp(Optional ByVal strDefText As String = "", Optional ByVal DefaultIndex As Integer = 1, Optional ByVal cbinausr As String = "Y", Optional ByVal HelpName As String = "Users Help") As UsersType
        Dim ret As Boolean
        ' Fourteen slots, filled 0 to 12. Only UserName and UserCode get non-zero widths.
        ReDim StrColName(13)
        ReDim StrColCap(13)
        ReDim StrColWidth(13)
        StrColName(0) = "UserId"
        StrColName(1) = "UserName"
        StrColName(2) = "UserCode"
        StrColName(3) = "PatDept"
        StrColName(4) = "SampDept"
        StrColName(5) = "MailId"
        StrColName(6) = "supr1userid"
        StrColName(7) = "supr2userid"
        StrColName(8) = "Mailpassword"
        StrColName(9) = "DeptId"
        StrColName(10) = "DesgId"
        StrColName(11) = "LCRequstActive"
        StrColName(12) = "LCRequstMailId"

        StrColCap(0) = "User Id"
        StrColCap(1) = "User"
        StrColCap(2) = "User Code"
        StrColCap(3) = "PatDept"
        StrColCap(4) = "SampDept"
        StrColCap(5) = "Email"
        StrColCap(6) = "Supervisor1"
        StrColCap(7) = "Supervisor2"
        StrColCap(8) = "Mailpassword"
        StrColCap(9) = "Department Id"
        StrColCap(10) = "Designation Id"
        StrColCap(11) = "LCRequst Active"
        StrColCap(12) = "LCRequst MailId"

        StrColWidth(0) = 0
        StrColWidth(1) = 225
        StrColWidth(2) = 280
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0


        ' Apostrophes in cbinausr are doubled so the value stays inside its string literal; e.g.
        ' "N" gives where Active= 'N'. The left outer joins keep users whose DeptId or DesgId has
        ' no matching department or designation row.
        HelpQry = " Select Userid,Username,Usercode,PatDept,SampDept,Mailid,supr1userid,supr2userid,Mailpassword,DeptId,DesgId,LCRequstActive,LCRequstMailId" & _
                  " From     tblUserMst  as UM Left outer Join" & _
                  " tblDepartmentMst as DPM on (DPM.Dept_id=UM.DeptId) Left outer Join" & _
                  " tblDesignationMst as DSM on (DSM.Desg_id=UM.DesgId)" & _
                  " where Active= " & "'" & Replace(cbinausr.ToString(), "'", "''") & "'"
        HelpQry = HelpQry & " Order by UserCode Asc"
        Dim h As New frmHelp
        ret = h.PopulateControls(DefaultIndex, HelpName, 1, Trim(strDefText), True)
        If ret = True Then h.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                UsersHelp.ret = True
                ' Values are assigned as they come from the row, without the Trim or Val used by
                ' the other lookups. How they convert therefore depends on the field types of
                ' UsersType.
                UsersHelp.UserId = HelpDT.Rows(0).Item("UserId")
                UsersHelp.UserName = HelpDT.Rows(0).Item("UserName")
                UsersHelp.UserCode = HelpDT.Rows(0).Item("UserCode")
                UsersHelp.PatDept = HelpDT.Rows(0).Item("PatDept")
                UsersHelp.SampleDept = HelpDT.Rows(0).Item("SampDept")
                UsersHelp.MailId = HelpDT.Rows(0).Item("MailId")
                UsersHelp.Sup1 = HelpDT.Rows(0).Item("supr1userid")
                UsersHelp.Sup2 = HelpDT.Rows(0).Item("supr2userid")
                UsersHelp.Mailpassword = HelpDT.Rows(0).Item("Mailpassword")
                UsersHelp.DeptId = HelpDT.Rows(0).Item("DeptId")
                UsersHelp.DesgId = HelpDT.Rows(0).Item("DesgId")
                UsersHelp.LCRequstActive = HelpDT.Rows(0).Item("LCRequstActive")
                UsersHelp.LCRequstMailId = HelpDT.Rows(0).Item("LCRequstMailId")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Function


    ''' <summary>
    ''' StrCond is appended after the join conditions and must start with a connector such as " and
    ''' ". blnPoClose, True by default, adds H.PoClose='N' to it.
    ''' </summary>
    Public Function GenPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As FabPOType
        Dim ret As Boolean
        ReDim StrColName(14)
        ReDim StrColCap(14)
        ReDim StrColWidth(14)
        StrColName(0) = "PurNo"
        StrColName(1) = "FinYear"
        StrColName(2) = "H.PONO"
        StrColName(3) = "PODt"
        StrColName(4) = "DelDt"
        StrColName(5) = "AccName"
        StrColName(6) = "VendorId"
        StrColName(7) = "Curr"
        StrColName(8) = "Source"
        StrColName(9) = "PurType"
        StrColName(10) = "PoType"
        StrColName(11) = "CompanyID"
        StrColName(12) = "Company"

        StrColCap(0) = "PoNo"
        StrColCap(1) = "FinYear"
        StrColCap(2) = "PONO"
        StrColCap(3) = "PODT"
        StrColCap(4) = "DelDt"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorId"
        StrColCap(7) = "Curr"
        StrColCap(8) = "Source"
        StrColCap(9) = "PurType"
        StrColCap(10) = "POType"
        StrColCap(11) = "CompanyID"
        StrColCap(12) = "Company"

        StrColWidth(0) = 60
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 60
        StrColWidth(4) = 60
        ' LCase makes this match case-independent. A condition such as " and G.AccID=42" sets the
        ' vendor name column to width 0.
        If InStr(LCase(StrCond), "accid") > 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 200
        End If
        StrColWidth(6) = 0
        StrColWidth(7) = 200
        StrColWidth(8) = 100
        StrColWidth(9) = 200
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        ' Likewise, a condition mentioning "tounit" gives the company column width 0.
        If InStr(LCase(StrCond), "tounit") > 0 Then
            StrColWidth(12) = 0
        Else
            StrColWidth(12) = 100
        End If
        ' The PoClose filter is added after the width checks, so it never affects them. Passing
        ' False drops the filter, and orders are listed whatever their PoClose value.
        If blnPoClose = True Then
            StrCond = StrCond & " and H.PoClose='N'"
        End If
        ' Joining the detail table D yields one row per detail line. Distinct collapses these to
        ' one row per order header, since only header, vendor and company columns are selected.
        ' Style 103 returns both dates as dd/mm/yyyy text.
        HelpQry = " Select Distinct PurNo as Purno,finYear,H.PONO as pono,convert(char(10),H.PODt,103) as PODt,Convert(char(10),H.DelDt,103) as DelDt,G.AccName,H.VendorID,H.Curr,H.Source, " & _
                  " H.PurType, H.Potype,C.CompanyID,C.Company " & _
                  " from tblFabPurhdr H,tblFabPurDtl D,tblGenMst G,tblCompanyMst C " & _
                    " Where G.AccID = H.VendorID And H.PONO=D.PONO and  C.CompanyID=H.CompanyID " & _
                  StrCond & _
                  " Order by H.PONO Desc "
        Dim h As New frmHelp
        ret = h.PopulateControls(0, "General Purchase Help", 1, Trim(DefText), True)
        If ret = True Then h.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                GenPOHelp.Ret = True
                GenPOHelp.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                GenPOHelp.Finyear = Val(HelpDT.Rows(0).Item("Finyear"))
                ' PONO is read by position 2, the column aliased pono.
                GenPOHelp.PONO = Val(HelpDT.Rows(0).Item(2))
                GenPOHelp.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                GenPOHelp.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                GenPOHelp.Vendor = Trim(HelpDT.Rows(0).Item("AccName"))
                GenPOHelp.vendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                GenPOHelp.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                GenPOHelp.Source = Trim(HelpDT.Rows(0).Item("Source"))
                GenPOHelp.PurType = Trim(HelpDT.Rows(0).Item("PurType"))
                GenPOHelp.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                GenPOHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                GenPOHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))

            End If
        Catch ex As Exception
            ' Any failed conversion, such as a DBNull reaching Trim, is reported here. Fields not
            ' yet assigned keep their defaults.
            MsgBox(ex.ToString())
        End Try
    End Function
End Class
