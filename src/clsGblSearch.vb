' Opens a selection dialog over a database table and hands the chosen row back as a typed result,
' with one function for each kind of lookup: trim templates, sample types, count constructions,
' buyers and merchandisers. Each function first fills the shared StrColName, StrColCap and
' StrColWidth arrays and the HelpQry SQL text. It then builds a frmHelp, calls PopulateControls
' and shows the dialog only when that call returns True. The arrays and query are set before the
' form is created, as PopulateControls is given neither of them. After the dialog, the first row
' of the shared HelpDT table is copied field by field into the result, whose Ret is True when
' HelpDT has a row and False when it is empty.
Partial Public  Class clsGblSearch

    ''' <summary>
    ''' Returns the chosen template with its buyer and division. StrCond is spliced between the join
    ''' conditions and the ORDER BY, so it must begin with a connective: " and T.BuyerId=5" gives
    ''' "...T.DeptId=D.DivId and T.BuyerId=5 Order By ...". StrDefHelpName goes straight to
    ''' PopulateControls, in the place where the other functions pass a fixed caption.
    ''' </summary>
    Public Function BASICTEMPLATE_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As BASICTEMPLATE_TYPE
        Dim i As Integer
        Dim frmH As frmHelp
        Dim ret As Boolean
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}
        StrColName(0) = "Basic_Trim_Template_id": StrColName(1) = "TemplateName" : StrColName(2) = "BuyerId" : StrColName(3) = "Buyer" : StrColName(4) = "DeptId" : StrColName(5) = "Division"

        StrColCap(0) = "TemplateId" : StrColCap(1) = "TemplateName" : StrColCap(2) = "BuyerId" : StrColCap(3) = "Buyer" : StrColCap(4) = "DeptId" : StrColCap(5) = "Division"
        ' The three arrays are parallel, so index k of StrColName, StrColCap and StrColWidth
        ' describes the same column. Here each id column gets width 0 and each name column gets
        ' 150.
        StrColWidth(0) = 0 : StrColWidth(1) = 150 : StrColWidth(2) = 0 : StrColWidth(3) = 150 : StrColWidth(4) = 0 : StrColWidth(5) = 150

        ' The template, buyer and division tables are joined on BuyerId and on DeptId=DivId, so a
        ' template whose buyer or department has no matching row is left out of the list. The
        ' highest template ids come first.
        HelpQry = " select Basic_Trim_Template_id,TemplateName,B.BuyerId,B.Buyer,T.DeptId ,D.Division " & _
                  " From tblBasicTrim_Template T,  TblBuyerMst B,TblDivMst D Where T.BuyerId=B.BuyerId and T.DeptId=D.DivId " & StrCond & " Order By Basic_Trim_Template_id Desc"

        frmH = New frmHelp
        ' The dialog is shown only when PopulateControls returns True, but HelpDT is read below in
        ' either case.
        ret = frmH.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True)
        If ret = True Then frmH.ShowDialog()

        Try
            ' Items are read by their position in the SELECT list, not by StrColName, so
            ' reordering the query columns shifts every field below. For example, Item(4) is
            ' T.DeptId and goes to DeptId, while Item(5), D.Division, goes to Department.
            If HelpDT.Rows.Count <> 0 Then
                BASICTEMPLATE_HELP.Ret = True
                ' Val turns the id cell into a number and gives 0 for text with no leading digits,
                ' while Trim converts the name cells to String.
                BASICTEMPLATE_HELP.TemplateId = Val(HelpDT.Rows(0).Item(0))
                BASICTEMPLATE_HELP.TemplateName = Trim(HelpDT.Rows(0).Item(1))
                BASICTEMPLATE_HELP.BuyerId = Val(HelpDT.Rows(0).Item(2))
                BASICTEMPLATE_HELP.Buyer = Trim(HelpDT.Rows(0).Item(3))
                BASICTEMPLATE_HELP.DeptId = Val(HelpDT.Rows(0).Item(4))
                BASICTEMPLATE_HELP.Department = Trim(HelpDT.Rows(0).Item(5))
            Else
                BASICTEMPLATE_HELP.Ret = False
            End If
        Catch ex As Exception
            ' Any failure while reading the row, such as a cell that cannot convert to String, is
            ' shown in a message box instead of being raised, and the function still returns the
            ' fields it had already filled.
            MsgBox(ex.ToString)
        End Try
    End Function
#Disable Warning BC42353 ' Function 'SampleTypeMaster' is declared as 'Type SType', but is not used in any code path to return a value. Are you missing a return statement?
    ''' <summary>
    ''' Lists every sample type, ordered by name, with no filter parameter. The name column gets
    ''' width 520 and the id column 0, yet the id is still read back as STypeId.
    ''' </summary>
    Public Function SampleTypeMaster(Optional ByVal strDefText As String = "") As SType
#Enable Warning BC42353 ' Function 'SampleTypeMaster' is declared as 'Type SType', but is not used in any code path to return a value. Are you missing a return statement?

        Dim i As Integer
        Dim ret As Boolean
        Dim frmH As frmHelp
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}

        StrColName(0) = "STypeId"
        StrColName(1) = "SampleType"
        StrColCap(0) = "STypeId"
        StrColCap(1) = "Sample Type"

        StrColWidth(0) = 0
        StrColWidth(1) = 520

        HelpQry = " Select STypeId, SampleType From  tblSampleTypeMst   Order by SampleType "

        frmH = New frmHelp
        ret = frmH.PopulateControls(1, "SampleType Selection", 1, Trim(strDefText), True)
        If ret Then frmH.ShowDialog()
        Try
            ' Ret is False only when HelpDT has no rows; otherwise the first row supplies STypeId
            ' from position 0 and SampleType from position 1.
            If HelpDT.Rows.Count <> 0 Then
                SampleTypeMaster.Ret = True
                SampleTypeMaster.STypeId = Val(HelpDT.Rows(0).Item(0))
                SampleTypeMaster.SampleType = Trim$(HelpDT.Rows(0).Item(1))
            Else
                SampleTypeMaster.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#Disable Warning BC42353 ' Function 'CountMaster' is declared as 'Type CountType', but is not used in any code path to return a value. Are you missing a return statement?
    ''' <summary>
    ''' Lists count constructions filtered on the Active flag: True gives Active='Y' and False gives
    ''' Active='N'. The two settings therefore return disjoint sets, and no single call returns
    ''' both.
    ''' </summary>
    Public Function CountMaster(Optional ByVal StrDefText As String = "", Optional ByVal blnActive As Boolean = True) As CountType
#Enable Warning BC42353 ' Function 'CountMaster' is declared as 'Type CountType', but is not used in any code path to return a value. Are you missing a return statement?
        Dim i As Integer
        Dim FormUsed As System.Windows.Forms.Form
        Dim ret As Boolean
        Dim frmH As frmHelp
        Dim bln As String
        StrColName = New Object(4) {}
        StrColCap = New Object(4) {}
        StrColWidth = New Object(4) {}

        StrColName(0) = "CountId"
        StrColName(1) = "Counts"
        StrColName(2) = "CntCns"
        StrColName(3) = "Reed"
        StrColName(4) = "Pick"
        StrColCap(0) = "Count Id"
        StrColCap(1) = "Counts"
        StrColCap(2) = "Counts Construction"
        StrColCap(3) = "Reed"
        StrColCap(4) = "Pick"

        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 520
        StrColWidth(3) = 0
        StrColWidth(4) = 0

        If blnActive = True Then
            bln = "Y"
        Else
            bln = "N"
        End If

        ' isnull turns a NULL text column into an empty string inside the query, so the Trim$
        ' calls below never receive a database null for Counts, CntCns, Reed or Pick. Only CntCns
        ' has a nonzero width (520), but all five columns are selected and read back.
        HelpQry = " Select CountId, isnull(Counts,''),isnull(CntCns,''),isnull(Reed,''), isnull(Pick,'') From   tblCountMst Where Active='" & Trim(bln) & "'"
        HelpQry = HelpQry & " Order by CountId"

        frmH = New frmHelp
        ret = frmH.PopulateControls(2, "Count Construction Help", 1, Trim(StrDefText), True)
        If ret Then frmH.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                CountMaster.Ret = True
                CountMaster.CountId = Val(HelpDT.Rows(0).Item(0))
                CountMaster.Count = Trim$(HelpDT.Rows(0).Item(1))
                CountMaster.CntCns = Trim$(HelpDT.Rows(0).Item(2))
                CountMaster.Reed = Trim$(HelpDT.Rows(0).Item(3))
                CountMaster.Pick = Trim$(HelpDT.Rows(0).Item(4))
            Else
                CountMaster.Ret = False

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#Disable Warning BC42353 ' Function 'BuyerHelpnew' is declared as 'Type BuyerType', but is not used in any code path to return a value. Are you missing a return statement?
    ''' <summary>
    ''' A buyer lookup that takes an extra StrCond. Conditions are appended in a fixed order: the
    ''' optional group filter, then StrCond, then the user's buyer-id list, then the sort.
    ''' </summary>
    Public Function BuyerHelpnew(Optional ByVal StrDefText As String = "", Optional ByVal BlnChkBuyerLog As Boolean = False, Optional ByVal GroupBuyerid As Integer = 0, Optional ByVal StrCond As String = "") As BuyerType
#Enable Warning BC42353 ' Function 'BuyerHelpnew' is declared as 'Type BuyerType', but is not used in any code path to return a value. Are you missing a return statement?
        Dim i As Integer
        Dim FormUsed As System.Windows.Forms.Form
        Dim ret As Boolean
        Dim frmH As frmHelp
        ' An upper bound of 6 gives slots 0 to 6, matching the seven columns named below and
        ' selected in HelpQry.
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

        StrColWidth(0) = 0
        StrColWidth(1) = 210
        StrColWidth(2) = 80
        StrColWidth(3) = 210
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        ' "Where 1=1" lets each later condition start with " and " whether or not any earlier
        ' condition was added.
        HelpQry = " Select BuyerId, Buyer, ShCode,Agent,AgShort,PortFolio,BufferDays From   BuyAgent Where 1=1 "
        ' Val(GroupBuyerid) is 0 for the default, so the group filter is added only for positive
        ' ids; for example, 12 appends " and GBuyerid=12".
        If Val(GroupBuyerid) > 0 Then HelpQry = HelpQry & " and GBuyerid=" & Val(GroupBuyerid)
        ' StrCond is added only when it is non-blank after trimming, but it is appended untrimmed,
        ' so it must carry its own leading " and ".
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond
        ' strBuyerIds follows "BuyerId in " directly, so it must be a parenthesised SQL list such
        ' as (3,7). This restriction is added on every call.
        HelpQry = HelpQry & " and BuyerId in " & gblUserDet.strBuyerIds
        BlnChkBuyerLog = True
        HelpQry = HelpQry & " Order by Buyer Asc"

        frmH = New frmHelp
        ' Because BlnChkBuyerLog was set True just above, this line makes lblLog visible on every
        ' call, whatever the caller passed.
        If BlnChkBuyerLog = True Then frmH.lblLog.Visible = True Else frmH.lblLog.Visible = False
        ret = frmH.PopulateControls(1, "Buyer Selection ", 1, Trim(StrDefText), True)
        If ret Then frmH.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                BuyerHelpnew.Ret = True
                ' Buyer is assigned before BuyerId, but each field still comes from its own SELECT
                ' position: 0 id, 1 name, 2 short code, 3 agent, 4 agent short code, 5 portfolio
                ' and 6 buffer days.
                BuyerHelpnew.Buyer = Trim(HelpDT.Rows(0).Item(1))
                BuyerHelpnew.BuyerId = Val(HelpDT.Rows(0).Item(0))
                BuyerHelpnew.ShCode = Trim(HelpDT.Rows(0).Item(2))
                BuyerHelpnew.Agent = Trim(HelpDT.Rows(0).Item(3))
                BuyerHelpnew.AgShCode = Trim(HelpDT.Rows(0).Item(4))
                BuyerHelpnew.PortFolio = Trim(HelpDT.Rows(0).Item(5))
                BuyerHelpnew.BufferDays = Val(HelpDT.Rows(0).Item(6))
            Else
                BuyerHelpnew.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#Disable Warning BC42353 ' Function 'MerchanHelpnew' is declared as 'Type MerchType', but is not used in any code path to return a value. Are you missing a return statement?
    ''' <summary>
    ''' Lists each user who appears as UserId on at least one tblorderhdr row; DISTINCT collapses a
    ''' user with many orders into a single entry.
    ''' </summary>
    Public Function MerchanHelpnew(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As MerchType
#Enable Warning BC42353 ' Function 'MerchanHelpnew' is declared as 'Type MerchType', but is not used in any code path to return a value. Are you missing a return statement?
        Dim i As Integer
        Dim FormUsed As System.Windows.Forms.Form
        Dim ret As Boolean
        Dim frmH As frmHelp

        StrColName = New Object(3) {}
        StrColCap = New Object(3) {}
        StrColWidth = New Object(3) {}

        StrColName(0) = "UserId"
        StrColName(1) = "UserCode"
        StrColName(2) = "UserName"
        StrColCap(0) = "UserId"
        StrColCap(1) = "UserCode"
        StrColCap(2) = "UserName"

        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 300

        ' The third column is aliased Merchandiser in SQL but is read back by position as Item(2),
        ' so the alias has no effect on the result.
        HelpQry = " select distinct OH.UserId,U.UserCode,U.UserName as Merchandiser from tblorderhdr as OH join tblusermst as U on U.UserId = OH.UserId where 1=1  "
        ' StrCond follows "where 1=1" and must begin with " and "; for example, " and OH.UserId=4"
        ' narrows the list to that one user.
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond

        HelpQry = HelpQry & " Order by U.UserName Asc"

        frmH = New frmHelp
        ret = frmH.PopulateControls(2, "Merchandiser Help ", 2, Trim(StrDefText), True)
        If ret Then frmH.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                MerchanHelpnew.Ret = True
                MerchanHelpnew.UserId = Val(HelpDT.Rows(0).Item(0))
                MerchanHelpnew.UserCode = Trim(HelpDT.Rows(0).Item(1))
                MerchanHelpnew.UserName = Trim(HelpDT.Rows(0).Item(2))

            Else
                MerchanHelpnew.Ret = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#Disable Warning BC42353 ' Function 'BuyerHelp' is declared as 'Type BuyerType', but is not used in any code path to return a value. Are you missing a return statement?
    ''' <summary>
    ''' A buyer lookup like BuyerHelpnew but without StrCond. It adds the buyer group name and id as
    ''' columns 7 and 8, and a NULL BuyerGrp comes back as an empty string through isnull.
    ''' </summary>
    Public Function BuyerHelp(Optional ByVal StrDefText As String = "", Optional ByVal BlnChkBuyerLog As Boolean = False, Optional ByVal GroupBuyerid As Integer = 0) As BuyerType
#Enable Warning BC42353 ' Function 'BuyerHelp' is declared as 'Type BuyerType', but is not used in any code path to return a value. Are you missing a return statement?
        Dim i As Integer
        Dim FormUsed As System.Windows.Forms.Form
        Dim ret As Boolean
        Dim frmH As frmHelp
        StrColName = New Object(8) {}
        StrColCap = New Object(8) {}
        StrColWidth = New Object(8) {}

        StrColName(0) = "BuyerId"
        StrColName(1) = "Buyer"
        StrColName(2) = "ShCode"
        StrColName(3) = "Agent"
        StrColName(4) = "AgShort"
        StrColName(5) = "PortFolio"
        StrColName(6) = "BufferDays"

        StrColName(7) = "BuyerGrp"
        StrColName(8) = "GBuyerId"

        StrColCap(0) = "Buyer Id"
        StrColCap(1) = "Buyer"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Agent"
        StrColCap(4) = "AgShort Code"
        StrColCap(5) = "PortFolio"
        StrColCap(6) = "BufferDays"
        StrColCap(7) = "BuyerGrp"
        StrColCap(8) = "GBuyerId"

        StrColWidth(0) = 0
        StrColWidth(1) = 210
        StrColWidth(2) = 80
        StrColWidth(3) = 210
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        HelpQry = " Select BuyerId, Buyer, ShCode,Agent,AgShort,PortFolio,BufferDays,isnull(BuyerGrp,'') as BuyerGrp,GBuyerId From   BuyAgent Where 1=1 "
        If Val(GroupBuyerid) > 0 Then HelpQry = HelpQry & " and GBuyerid=" & Val(GroupBuyerid)
        ' This condition is ANDed on every call, so the list never includes buyers outside
        ' gblUserDet.strBuyerIds, even when a group id is given.
        HelpQry = HelpQry & " and BuyerId in " & gblUserDet.strBuyerIds
        BlnChkBuyerLog = True
        HelpQry = HelpQry & " Order by Buyer Asc"

        frmH = New frmHelp
        If BlnChkBuyerLog = True Then frmH.lblLog.Visible = True Else frmH.lblLog.Visible = False
        ret = frmH.PopulateControls(1, "Buyer Selection ", 1, Trim(StrDefText), True)
        If ret Then frmH.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                BuyerHelp.Ret = True
                BuyerHelp.Buyer = Trim(HelpDT.Rows(0).Item(1))
                BuyerHelp.BuyerId = Val(HelpDT.Rows(0).Item(0))
                BuyerHelp.ShCode = Trim(HelpDT.Rows(0).Item(2))
                BuyerHelp.Agent = Trim(HelpDT.Rows(0).Item(3))
                BuyerHelp.AgShCode = Trim(HelpDT.Rows(0).Item(4))
                BuyerHelp.PortFolio = Trim(HelpDT.Rows(0).Item(5))
                BuyerHelp.BufferDays = Val(HelpDT.Rows(0).Item(6))
                ' BuyerGrp reads column 7, and BuyergrpId reads column 8, the GBuyerId column that
                ' the optional group filter also tests.
                BuyerHelp.BuyerGrp = Trim(HelpDT.Rows(0).Item(7))
                BuyerHelp.BuyergrpId = Val(HelpDT.Rows(0).Item(8))
            Else
                BuyerHelp.Ret = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

#Disable Warning BC42353 ' Function 'BuyerHelpForReceipt' is declared as 'Type BuyerType', but is not used in any code path to return a value. Are you missing a return statement?
    ''' <summary>
    ''' Uses the same query, filters and returned fields as BuyerHelp; only the widths differ. Buyer
    ''' gets 350 and Agent gets 0, so Buyer and ShCode are the only columns with nonzero width.
    ''' </summary>
    Public Function BuyerHelpForReceipt(Optional ByVal StrDefText As String = "", Optional ByVal BlnChkBuyerLog As Boolean = False, Optional ByVal GroupBuyerid As Integer = 0) As BuyerType
#Enable Warning BC42353 ' Function 'BuyerHelpForReceipt' is declared as 'Type BuyerType', but is not used in any code path to return a value. Are you missing a return statement?
        Dim i As Integer
        Dim FormUsed As System.Windows.Forms.Form
        Dim ret As Boolean
        Dim frmH As frmHelp
        StrColName = New Object(8) {}
        StrColCap = New Object(8) {}
        StrColWidth = New Object(8) {}

        StrColName(0) = "BuyerId"
        StrColName(1) = "Buyer"
        StrColName(2) = "ShCode"
        StrColName(3) = "Agent"
        StrColName(4) = "AgShort"
        StrColName(5) = "PortFolio"
        StrColName(6) = "BufferDays"
        StrColName(7) = "BuyerGrp"
        StrColName(8) = "GBuyerId"

        StrColCap(0) = "Buyer Id"
        StrColCap(1) = "Buyer"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Agent"
        StrColCap(4) = "AgShort Code"
        StrColCap(5) = "PortFolio"
        StrColCap(6) = "BufferDays"
        StrColCap(7) = "BuyerGrp"
        StrColCap(8) = "GBuyerId"

        StrColWidth(0) = 0
        StrColWidth(1) = 350
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        ' BuyerGrp is selected with isnull here, as in BuyerHelp.
        HelpQry = " Select BuyerId, Buyer, ShCode,Agent,AgShort,PortFolio,BufferDays,isnull(BuyerGrp,'') as BuyerGrp,GBuyerId From   BuyAgent Where 1=1 "
        If Val(GroupBuyerid) > 0 Then HelpQry = HelpQry & " and GBuyerid=" & Val(GroupBuyerid)
        HelpQry = HelpQry & " and BuyerId in " & gblUserDet.strBuyerIds
        BlnChkBuyerLog = True
        HelpQry = HelpQry & " Order by Buyer Asc"

        frmH = New frmHelp
        If BlnChkBuyerLog = True Then frmH.lblLog.Visible = True Else frmH.lblLog.Visible = False
        ret = frmH.PopulateControls(1, "Buyer Selection ", 1, Trim(StrDefText), True)
        If ret Then frmH.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                BuyerHelpForReceipt.Ret = True
                BuyerHelpForReceipt.Buyer = Trim(HelpDT.Rows(0).Item(1))
                BuyerHelpForReceipt.BuyerId = Val(HelpDT.Rows(0).Item(0))
                BuyerHelpForReceipt.ShCode = Trim(HelpDT.Rows(0).Item(2))
                BuyerHelpForReceipt.Agent = Trim(HelpDT.Rows(0).Item(3))
                BuyerHelpForReceipt.AgShCode = Trim(HelpDT.Rows(0).Item(4))
                BuyerHelpForReceipt.PortFolio = Trim(HelpDT.Rows(0).Item(5))
                BuyerHelpForReceipt.BufferDays = Val(HelpDT.Rows(0).Item(6))
                BuyerHelpForReceipt.BuyerGrp = Trim(HelpDT.Rows(0).Item(7))
                BuyerHelpForReceipt.BuyergrpId = Val(HelpDT.Rows(0).Item(8))


            Else
                ' When HelpDT is empty only Ret is set, to False, and every other field keeps its
                ' default value.
                BuyerHelpForReceipt.Ret = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
