' Each lookup fills the shared column arrays (StrColName, StrColCap, StrColWidth) and the shared
' HelpQry string, then opens a frmHelpmulti or frmHelp dialog through PopulateControls, and
' finally reads the shared HelpDT table into the structure it returns. The order matters: the
' arrays and query must be set before PopulateControls runs, and HelpDT is read only after
' ShowDialog returns. The multi-select lookups size their result arrays to the row count of HelpDT
' and copy every row. The single-select lookups copy row 0 only. Values are read from HelpDT by
' column position, so each SELECT list must keep the order that its read-back code expects.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class clsGblSearch

    'Buyer help  for Budget Comparison
    Function BuyerHelpMultiForBudgetComaprison(Optional ByVal StrDefText As String = "", Optional ByVal BlnChkBuyerLog As Boolean = False, Optional ByVal GroupBuyerid As Integer = 0) As BuyerTypeMUltiBudgetCompare
        ' Index i of the name, caption and width arrays describes the same grid column. The arrays
        ' are listed in SELECT order, and the read-back below uses those same positions. Columns 4
        ' to 6 get width 0 but are still copied into the result.
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}
        StrColName(0) = "BuyerId"
        StrColName(1) = "Buyer"
        StrColName(2) = "ShCode"
        StrColName(3) = "Agent"
        StrColName(4) = "AgShort"
        StrColName(5) = "PortFolio"
        StrColName(6) = "BufferDays"
        StrColCap(0) = "Buyer Id"
        StrColCap(1) = "Buyer"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Agent"
        StrColCap(4) = "AgShort Code"
        StrColCap(5) = "PortFolio"
        StrColCap(6) = "BufferDays"
        StrColWidth(0) = 20
        StrColWidth(1) = 210
        StrColWidth(2) = 80
        StrColWidth(3) = 210
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0

        HelpQry = " Select BuyerId, Buyer, ShCode,Agent,AgShort,PortFolio,BufferDays From   " &
             "BuyAgent Where 1=1 "
        ' Only a positive group id adds the group filter. With the default 0, buyers of every
        ' group are listed.
        If Val(GroupBuyerid) > 0 Then
            HelpQry = HelpQry & " and GBuyerid=" & Val(GroupBuyerid)
        End If
        ' strBuyerIds is pasted directly after "in", so it must already be a bracketed list. For
        ' example, group 5 and "(3,7)" give "... Where 1=1  and GBuyerid=5 and BuyerId in (3,7)
        ' Order by Buyer Asc".
        HelpQry = HelpQry & " and BuyerId in " & gblUserDet.strBuyerIds
        ' The parameter is overwritten here, so the visibility check below shows lblLog whatever
        ' value the caller passed.
        BlnChkBuyerLog = True

        HelpQry = HelpQry & " Order by Buyer Asc"
        Dim lsthelp As New frmHelpmulti
        If BlnChkBuyerLog = True Then
            lsthelp.lblLog.Visible = True
        Else
            lsthelp.lblLog.Visible = False
        End If


        ' The dialog opens only when PopulateControls returns True. HelpDT is read afterwards in
        ' either case.
        If lsthelp.PopulateControls(1, "Buyer Selection", 1, Trim(StrDefText)) = True Then
            lsthelp.ShowDialog()
        End If
        lsthelp.Dispose()
        Dim i As Integer
        Try
            ' HelpDT holds the rows to return. Each row fills index i of every array, and Ret
            ' becomes True once at least one row is copied. For example, two selected rows give
            ' arrays indexed 0 to 1.
            If HelpDT.Rows.Count <> 0 Then
                ReDim BuyerHelpMultiForBudgetComaprison.Buyer(0 To HelpDT.Rows.Count - 1)
                ReDim BuyerHelpMultiForBudgetComaprison.BuyerId(0 To HelpDT.Rows.Count - 1)
                ReDim BuyerHelpMultiForBudgetComaprison.ShCode(0 To HelpDT.Rows.Count - 1)
                ReDim BuyerHelpMultiForBudgetComaprison.Agent(0 To HelpDT.Rows.Count - 1)
                ReDim BuyerHelpMultiForBudgetComaprison.AgShCode(0 To HelpDT.Rows.Count - 1)
                ReDim BuyerHelpMultiForBudgetComaprison.PortFolio(0 To HelpDT.Rows.Count - 1)
                ReDim BuyerHelpMultiForBudgetComaprison.BufferDays(0 To HelpDT.Rows.Count - 1)

                For i = 0 To HelpDT.Rows.Count - 1
                    BuyerHelpMultiForBudgetComaprison.Ret = True
                    ' Item positions follow the SELECT list: 0 is BuyerId, 1 is Buyer, and so on
                    ' up to 6, BufferDays. BuyerId goes through Val, so text that does not start
                    ' with a number becomes 0.
                    BuyerHelpMultiForBudgetComaprison.Buyer(i) = Trim((HelpDT.Rows(i).Item(1)))
                    BuyerHelpMultiForBudgetComaprison.BuyerId(i) = Val(HelpDT.Rows(i).Item(0))
                    BuyerHelpMultiForBudgetComaprison.ShCode(i) = Trim((HelpDT.Rows(i).Item(2)))
                    BuyerHelpMultiForBudgetComaprison.Agent(i) = Trim((HelpDT.Rows(i).Item(3)))
                    BuyerHelpMultiForBudgetComaprison.AgShCode(i) = Trim((HelpDT.Rows(i).Item(4)))
                    BuyerHelpMultiForBudgetComaprison.PortFolio(i) = Trim((HelpDT.Rows(i).Item(5)))
                    BuyerHelpMultiForBudgetComaprison.BufferDays(i) = Trim((HelpDT.Rows(i).Item(6)))
                Next
            Else
                BuyerHelpMultiForBudgetComaprison.Ret = False
            End If
        Catch ex As Exception
            ' Errors are shown and Ret is set False. The record is returned with whatever was
            ' filled before the failure.
            BuyerHelpMultiForBudgetComaprison.Ret = False
            MsgBox(ex.ToString)

        End Try

    End Function
    'Merchandaiser help  for Budget Comparison
    Function MerchandaiserMultiHelpBudgetCompare(Optional ByVal strDefText As String = "", Optional ByVal DefaultIndex As Integer = 1, Optional ByVal cbinausr As String = "Y", Optional ByVal HelpName As String = "Users Help") As MerchMultiBudgetCompare
        ' There are ten columns. Only User Id, Merchandiser, Department and Designation get a
        ' non-zero width, but all ten are copied back below.
        StrColName = New Object(9) {}
        StrColCap = New Object(9) {}
        StrColWidth = New Object(9) {}
        StrColName(0) = "UserId"
        StrColName(1) = "UserCode"
        StrColName(2) = "UserName "
        StrColName(3) = "Dept"
        StrColName(4) = "Desg"
        StrColName(5) = "PatDept"
        StrColName(6) = "SampDept"
        StrColName(7) = "MailId"
        StrColName(8) = "supr1userid"
        StrColName(9) = "supr2userid"

        StrColCap(0) = "User Id"
        StrColCap(1) = "User Code"
        StrColCap(2) = "Merchandiser"
        StrColCap(3) = "Department"
        StrColCap(4) = "Designation"
        StrColCap(5) = "PatDept"
        StrColCap(6) = "SampDept"
        StrColCap(7) = "Email"
        StrColCap(8) = "Supervisor1"
        StrColCap(9) = "Supervisor2"

        StrColWidth(0) = 20
        StrColWidth(1) = 0
        StrColWidth(2) = 180
        StrColWidth(3) = 180
        StrColWidth(4) = 180
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0


        ' The join to tblBuyerLog limits the list to users with at least one buyer-log row.
        ' DISTINCT collapses users who have several log rows into one line.
        HelpQry = " Select distinct UM.Userid,Usercode,Username ,Dept,Desg,PatDept,SampDept,Mailid,supr1userid,supr2userid From  " & _
             " tblUserMst  UM join tblBuyerLog BL on UM.UserId = BL.UserId where 1=1 "
        If cbinausr <> "Y" Then HelpQry = HelpQry & cbinausr.ToString

        ' Unless it is "Y", cbinausr is appended as raw SQL right after the WHERE, so it must be a
        ' whole condition starting with " and". ORDER BY must stay last.
        HelpQry = HelpQry & " Order by Username Asc"
        Dim lsthelp As New frmHelpmulti

        If lsthelp.PopulateControls(2, "Merchandiser Selection", 1, Trim(strDefText)) = True Then
            lsthelp.ShowDialog()
        End If
        Dim i As Integer
        Try
            ' The read-back follows SELECT positions rather than assignment order. Designation
            ' comes from Item(4), PatDept from Item(5) and SampleDept from Item(6). UserCode is
            ' converted with Val, while userid is kept as trimmed text.
            If HelpDT.Rows.Count <> 0 Then
                ReDim MerchandaiserMultiHelpBudgetCompare.userid(0 To HelpDT.Rows.Count - 1)
                ReDim MerchandaiserMultiHelpBudgetCompare.UserCode(0 To HelpDT.Rows.Count - 1)
                ReDim MerchandaiserMultiHelpBudgetCompare.UserName(0 To HelpDT.Rows.Count - 1)
                ReDim MerchandaiserMultiHelpBudgetCompare.Dept(0 To HelpDT.Rows.Count - 1)
                ReDim MerchandaiserMultiHelpBudgetCompare.PatDept(0 To HelpDT.Rows.Count - 1)
                ReDim MerchandaiserMultiHelpBudgetCompare.SampleDept(0 To HelpDT.Rows.Count - 1)
                ReDim MerchandaiserMultiHelpBudgetCompare.Designation(0 To HelpDT.Rows.Count - 1)
                ReDim MerchandaiserMultiHelpBudgetCompare.MailId(0 To HelpDT.Rows.Count - 1)
                ReDim MerchandaiserMultiHelpBudgetCompare.Sup1(0 To HelpDT.Rows.Count - 1)
                ReDim MerchandaiserMultiHelpBudgetCompare.Sup2(0 To HelpDT.Rows.Count - 1)


                For i = 0 To HelpDT.Rows.Count - 1
                    MerchandaiserMultiHelpBudgetCompare.Ret = True
                    MerchandaiserMultiHelpBudgetCompare.userid(i) = Trim((HelpDT.Rows(i).Item(0)))
                    MerchandaiserMultiHelpBudgetCompare.UserCode(i) = Val(HelpDT.Rows(i).Item(1))
                    MerchandaiserMultiHelpBudgetCompare.UserName(i) = Trim((HelpDT.Rows(i).Item(2)))
                    MerchandaiserMultiHelpBudgetCompare.Dept(i) = Trim((HelpDT.Rows(i).Item(3)))
                    MerchandaiserMultiHelpBudgetCompare.PatDept(i) = Trim((HelpDT.Rows(i).Item(5)))
                    MerchandaiserMultiHelpBudgetCompare.SampleDept(i) = Trim((HelpDT.Rows(i).Item(6)))
                    MerchandaiserMultiHelpBudgetCompare.Designation(i) = Trim((HelpDT.Rows(i).Item(4)))
                    MerchandaiserMultiHelpBudgetCompare.MailId(i) = Trim((HelpDT.Rows(i).Item(7)))
                    MerchandaiserMultiHelpBudgetCompare.Sup1(i) = Trim((HelpDT.Rows(i).Item(8)))
                    MerchandaiserMultiHelpBudgetCompare.Sup2(i) = Trim((HelpDT.Rows(i).Item(9)))
                Next
            Else
                MerchandaiserMultiHelpBudgetCompare.Ret = False
            End If
        Catch ex As Exception
            ' On any exception Ret is set False and the message is shown. Arrays already sized or
            ' filled stay in the returned record.
            MerchandaiserMultiHelpBudgetCompare.Ret = False
            MsgBox(ex.ToString)

        End Try

    End Function

    Function BuyerMultiHelp(ByVal StrCond As String, Optional ByVal StrDefText As String = "", Optional ByVal BlnChkBuyerLog As Boolean = False, Optional ByVal GroupBuyerid As Integer = 0) As BuyerHelpMulti
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}

        ' This lookup puts Buyer at position 0 and BuyerId at position 1, the reverse of the
        ' budget-comparison buyer help. That order matches its SELECT list and the Item indexes
        ' read below.
        StrColName(1) = "BuyerId"
        StrColName(0) = "Buyer"
        StrColName(2) = "ShCode"
        StrColName(3) = "Agent"
        StrColName(4) = "AgShort"
        StrColName(5) = "PortFolio"
        StrColName(6) = "BufferDays"

        StrColCap(1) = "Buyer Id"
        StrColCap(0) = "Buyer"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Agent"
        StrColCap(4) = "AgShort Code"
        StrColCap(5) = "PortFolio"
        StrColCap(6) = "BufferDays"

        StrColWidth(1) = 0
        StrColWidth(0) = 210
        StrColWidth(2) = 80
        StrColWidth(3) = 210
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0


        ' Buyers are reached from work-order detail through order detail. Because of the left
        ' joins, a detail row with no matching buyer has a NULL BuyerId, which fails b.BuyerId<>0
        ' and is dropped.
        HelpQry = " select B.Buyer,B.BuyerId,B.ShCode from tblwodtl WD left outer join tblwoHdr WH on (WD.WoNo=WH.WoNo)" & _
                    " left outer join tblorderdtl OD  on(WD.orderid=OD.orderid)left    outer join " & _
                    " dbo.tblGenMst G ON WH.UnitId = G.AccId left outer join tblBuyerMst B on (od.BuyerId=B.BuyerId) where 1=1 and b.BuyerId<>0 "
        If Val(GroupBuyerid) > 0 Then
            HelpQry = HelpQry & " and GBuyerid=" & Val(GroupBuyerid)
        End If

        ' StrCond is appended as raw SQL after the WHERE conditions and before GROUP BY. It must
        ' therefore be empty or a complete condition beginning with " and".
        If StrCond <> "" Then HelpQry = HelpQry & StrCond
        BlnChkBuyerLog = True

        ' GROUP BY on the three selected columns gives one row per buyer, however many work-order
        ' lines refer to it.
        HelpQry = HelpQry & " group by B.Buyer,B.BuyerId,B.ShCode  "
        HelpQry = HelpQry & " Order by Buyer Asc"
        Dim lsthelp As New frmHelpmulti
        If BlnChkBuyerLog = True Then
            lsthelp.lblLog.Visible = True
        Else
            lsthelp.lblLog.Visible = False
        End If

        If lsthelp.PopulateControls(2, "Buyer Selection ", 1, Trim(StrDefText)) = True Then
            lsthelp.ShowDialog()
        End If
        Dim i As Integer
        ' This lookup has no Try block, so a failure while copying rows reaches the caller. Only
        ' Buyer, BuyerId and ShCode are filled. Agent and AgShCode are sized but left empty, and
        ' Ret is not assigned when no row comes back.
        If HelpDT.Rows.Count <> 0 Then

            ReDim BuyerMultiHelp.Buyer(0 To HelpDT.Rows.Count - 1)
            ReDim BuyerMultiHelp.BuyerId(0 To HelpDT.Rows.Count - 1)
            ReDim BuyerMultiHelp.ShCode(0 To HelpDT.Rows.Count - 1)
            ReDim BuyerMultiHelp.Agent(0 To HelpDT.Rows.Count - 1)
            ReDim BuyerMultiHelp.AgShCode(0 To HelpDT.Rows.Count - 1)

            For i = 0 To HelpDT.Rows.Count - 1
                BuyerMultiHelp.Ret = True
                BuyerMultiHelp.Buyer(i) = Trim((HelpDT.Rows(i).Item(0)))
                BuyerMultiHelp.BuyerId(i) = Val(HelpDT.Rows(i).Item(1))
                BuyerMultiHelp.ShCode(i) = Trim((HelpDT.Rows(i).Item(2)))
            Next
        End If

    End Function
    Function BuyerAgentHelp(Optional ByVal StrDefText As String = "") As BuyerType
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}

        StrColName(0) = "Name"
        StrColName(1) = "Shcode"
        StrColName(2) = "Type"


        StrColCap(0) = "Buyer/Agent"
        StrColCap(1) = "ShortCode"
        StrColCap(2) = "Type"

        StrColWidth(0) = 300
        StrColWidth(1) = 80
        StrColWidth(2) = 120


        ' The view supplies name, short code and type. Only the name of the first HelpDT row is
        ' returned, so this is a single-choice lookup.
        HelpQry = " Select Name, Shcode, Type From   " & _
             "BuyAgentview "
        HelpQry = HelpQry & " Order by Name Asc"
        Dim lsthelp As New frmHelp
        If lsthelp.PopulateControls(1, "Buyer/Agent Help", 0, Trim(StrDefText), True) = True Then
            lsthelp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set False only when HelpDT is empty. If an exception occurs, the message
                ' is shown and Ret keeps whatever value it had.
                BuyerAgentHelp.Ret = True
                BuyerAgentHelp.Buyer = Trim((HelpDT.Rows(0).Item(0)))
            Else
                BuyerAgentHelp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Function

    Function CompanyHelp(Optional ByVal StrDefText As String = "") As CompanyType
        StrColName = New Object(8) {}
        StrColCap = New Object(8) {}
        StrColWidth = New Object(8) {}

        StrColName(0) = "CompanyId"
        StrColName(1) = "Company"
        StrColName(2) = "ShCode"
        StrColName(3) = "Addr1"
        StrColName(4) = "Addr2"
        StrColName(5) = "Addr3"
        StrColName(6) = "Area"
        StrColName(7) = "City"
        StrColName(8) = "PinCode"

        StrColCap(0) = "Company Id"
        StrColCap(1) = "Company"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Addr1"
        StrColCap(4) = "Addr2"
        StrColCap(5) = "Addr3"
        StrColCap(6) = "Area"
        StrColCap(7) = "City"
        StrColCap(8) = "PinCode"


        StrColWidth(0) = 0
        StrColWidth(1) = 380
        StrColWidth(2) = 140
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0


        ' All nine columns are read back, but only Company and Short Code have a non-zero width in
        ' the grid.
        HelpQry = " Select CompanyId, Company, ShCode,Addr1,Addr2,Addr3,Area,City,Pincode From   " & _
             "tblCompanyMst where 1=1 "
        HelpQry = HelpQry & " Order by Company Asc"
        Dim lsthelp As New frmHelp
        If lsthelp.PopulateControls(1, "Company Help", 1, Trim(StrDefText), True) = True Then
            lsthelp.ShowDialog()
        End If
        Try
            ' When HelpDT is empty, Ret is not assigned at all. Callers should check Ret before
            ' using the other fields.
            If HelpDT.Rows.Count <> 0 Then
                CompanyHelp.Ret = True
                ' Company joins the name and the short code with a hyphen. For example, "North
                ' Mill" and "NM" give "North Mill-NM". ShCode also stores the code on its own.
                CompanyHelp.Company = Trim((HelpDT.Rows(0).Item(1))) & "-" & Trim((HelpDT.Rows(0).Item(2)))
                CompanyHelp.CompanyId = Val(HelpDT.Rows(0).Item(0))
                CompanyHelp.ShCode = Trim((HelpDT.Rows(0).Item(2)))
                CompanyHelp.Addr1 = Trim((HelpDT.Rows(0).Item(3)))
                CompanyHelp.Addr2 = Trim((HelpDT.Rows(0).Item(4)))
                CompanyHelp.Addr3 = Trim((HelpDT.Rows(0).Item(5)))
                CompanyHelp.Area = Trim((HelpDT.Rows(0).Item(6)))
                CompanyHelp.City = Trim((HelpDT.Rows(0).Item(7)))
                CompanyHelp.Pincode = Trim((HelpDT.Rows(0).Item(8)))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Function

    Function AccountMaster(Optional ByVal StrDefText As String = "") As AccType
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}


        StrColName(0) = "Type"
        StrColName(1) = "MasterType"

        StrColCap(0) = "Type"
        StrColCap(1) = "Account Type"

        StrColWidth(0) = 0
        StrColWidth(1) = 520

        HelpQry = " Select Type, MasterType From   " & _
             "MasterType "
        HelpQry = HelpQry & " Order by MasterType Asc"
        Dim lsthelp As New frmHelp
        If lsthelp.PopulateControls(1, "Account Type", 1, Trim(StrDefText), True) = True Then
            lsthelp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                AccountMaster.Ret = True
                ' MasterName comes from position 1 (MasterType, captioned Account Type), and
                ' MasterType comes from position 0 (Type). The structure field names cross over
                ' the column names.
                AccountMaster.MasterName = Trim((HelpDT.Rows(0).Item(1)))
                AccountMaster.MasterType = Trim((HelpDT.Rows(0).Item(0)))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Function

    Function ProcessHlp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As GenMasterType
        StrColName = New Object(3) {}
        StrColCap = New Object(3) {}
        StrColWidth = New Object(3) {}

        StrColName(0) = "AccId"
        StrColName(1) = "AccName"
        StrColName(2) = "ShCode"
        StrColName(3) = "UnitPerProd"

        StrColCap(0) = "Acc Id"
        StrColCap(1) = "Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Unit Per Prod"

        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 100
        StrColWidth(3) = 100


        ' Unlike GeneralMaster, this query has no "Where 1=1" and no ORDER BY. StrCond must
        ' therefore supply the whole filter, starting with " Where" if it filters at all, plus any
        ' ordering it needs.
        HelpQry = " Select AccId, AccName, ShCode ,UnitPerProd From   " & _
             "tblGenMst "
        HelpQry = HelpQry & StrCond
        Dim lsthelp As New frmHelp
        If lsthelp.PopulateControls(1, StrHelpCap, 1, Trim(StrDefText), True) = True Then
            lsthelp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                ProcessHlp.Ret = True
                ProcessHlp.AccName = Trim((HelpDT.Rows(0).Item(1)))
                ProcessHlp.AccId = Val(HelpDT.Rows(0).Item(0))
                ProcessHlp.AccCode = Trim((HelpDT.Rows(0).Item(2)))
                ' UnitPerProd is shown here with width 100, where GeneralMaster gives it width 0.
                ' It is copied as trimmed text in both lookups.
                ProcessHlp.UnitPerProd = Trim((HelpDT.Rows(0).Item(3)))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Function

    Function GeneralMaster(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As GenMasterType
        StrColName = New Object(3) {}
        StrColCap = New Object(3) {}
        StrColWidth = New Object(3) {}

        StrColName(0) = "AccId"
        StrColName(1) = "AccName"
        StrColName(2) = "ShCode"
        StrColName(3) = "UnitPerProd"

        StrColCap(0) = "Acc Id"
        StrColCap(1) = "Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Unit Per Prod"

        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 100
        StrColWidth(3) = 0


        HelpQry = " Select AccId, AccName, ShCode ,UnitPerProd From   " & _
             "tblGenMst  Where 1=1 "
        ' Here StrCond follows "Where 1=1" and precedes the ORDER BY. It must be empty or a
        ' condition beginning with " and", such as " and AccType='X'".
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by AccName Asc"
        Dim lsthelp As New frmHelp
        If lsthelp.PopulateControls(1, StrHelpCap, 1, Trim(StrDefText), True) = True Then
            lsthelp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                GeneralMaster.Ret = True
                ' AccName is shown as the name with the short code in brackets. For example,
                ' "Cutting" and "CUT" give "Cutting(CUT)". AccCode keeps the bare code.
                GeneralMaster.AccName = Trim((HelpDT.Rows(0).Item(1))) & "(" & Trim((HelpDT.Rows(0).Item(2))) & ")"


                ' AccId goes through Val, so a non-numeric id becomes 0. As in the other
                ' single-choice lookups, Ret stays unassigned when HelpDT has no rows.
                GeneralMaster.AccId = Val(HelpDT.Rows(0).Item(0))
                GeneralMaster.AccCode = Trim((HelpDT.Rows(0).Item(2)))
                GeneralMaster.UnitPerProd = Trim((HelpDT.Rows(0).Item(3)))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Function
End Class
