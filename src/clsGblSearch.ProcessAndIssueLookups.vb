Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Data.SqlClient
Imports System
Imports System.Math

Partial Public Class clsGblSearch

    ''' <summary>
    ''' Builds a three-column user lookup and shows it in frmHelp. It then copies the first row of
    ''' HelpDT into a UsersType. Ret is set only when a row comes back, so callers should check it
    ''' before reading UserId, UserCode or UserName.
    ''' </summary>
    Public Function UsersHelp1(Optional ByVal strDefText As String = "", Optional ByVal DefaultIndex As Integer = 1, Optional ByVal filterer As String = "", Optional ByVal OpType As String = "", Optional ByVal HelpName As String = "Users Help") As UsersType

        Dim oFrmHelp As frmHelp
        Dim strSecString As String
        '---- SET THE COLUMN HEADERS ----
        StrColName = New Object(9) {}
        StrColCap = New Object(9) {}
        StrColWidth = New Object(9) {}
        Dim objwovenservice As New WovenServ.WovenService
        StrColName(0) = "UserId"
        StrColName(1) = "UserCode"
        StrColName(2) = "UserName"
        StrColCap(0) = "User Id"
        StrColCap(1) = "User Code"
        StrColCap(2) = "User"
        ' A width of 0 keeps UserId in the grid's data but hides it from view. The other lookups
        ' here use the same convention for their id columns.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 180
        ' Only the values New and Edit take the exclusion path. Anything else, including the
        ' default empty string, uses the active-user query in the Else branch.
        If OpType = "New" Or OpType = "Edit" Then


            Dim DtUserS As New DataSet
            Try

                If DtUserS.Tables.Count < 1 Then
                    Exit Function
                ElseIf DtUserS.Tables(0).Rows.Count < 1 Then

                    ' With no collected ids the list is blank, and IIf puts 0 in its place, so the
                    ' query reads Not In (0) rather than an empty list.
                    HelpQry = "select distinct UM.UserId, UM.UserCode, UM.UserName from tblUserMst UM join tblBuyerLog BL on  UM.UserId = BL.UserId where UM.UserId Not In (" & IIf(Trim(strSecString) = "", 0, strSecString) & ")"

                Else

                    ' Joins every UserId into a comma list for the Not In clause. The first id is
                    ' added bare and later ids get a leading ", ", so ids 3 and 7 give "3, 7".
                    For Each DRow As DataRow In DtUserS.Tables(0).Rows
                        strSecString = IIf(Trim(strSecString) <> "", strSecString & ", " & DRow.Item("UserId").ToString, strSecString & DRow.Item("UserId").ToString)
                    Next

                    ' The clause is built only when at least one id was collected, because an
                    ' empty Not In () would not be valid SQL. Trim of the list is compared with
                    ' Nothing, which VB treats as the empty string.
                    If Trim(strSecString) <> "" Or Trim(strSecString) <> Nothing Then
                        HelpQry = "select distinct UM.UserId, um.UserCode ,UM.UserName " & _
                                  " from tblUserMst as UM " & _
                                  " Left join tbl_GblBudget_Hdr as GBH on GBH.merchandiserId = UM.UserId" & _
                                  " where UM.Active= 'Y' and UM.UserId Not In(" & strSecString & ")"

                    End If
                End If

            Catch ex As Exception

            End Try

        Else

            ' Lists active users. filterer is appended unquoted as "and year = " followed by its
            ' text, and only when it is not blank. It therefore has to be a number or an SQL
            ' expression, not a quoted string.
            HelpQry = "select UM.UserId,UM.UserCode, UM.UserName" & _
                                  " from tblUserMst as UM" & _
                                  " Left join tbl_GblBudget_Hdr as GBH " & _
                                  " on GBH.merchandiserId = UM.UserId" & _
                                  " where UM.Active= 'Y'" & IIf(Trim(filterer) <> "", " and year = " & filterer, "")
        End If



        ' Appended after the branch, so every variant is sorted by UserName. Anything added to
        ' HelpQry above must end at a point where an Order by clause can follow.
        HelpQry = HelpQry & " Order by UserName Asc"

        oFrmHelp = New frmHelp

        ' The dialog opens only when PopulateControls returns True. strDefText is trimmed and
        ' passed as the starting text, and DefaultIndex and HelpName come straight from the
        ' caller.
        If oFrmHelp.PopulateControls(DefaultIndex, HelpName, 1, Trim(strDefText), True) = True Then
            oFrmHelp.ShowDialog()
        End If


        Try
            ' HelpDT is read after the dialog closes, and only its first row is used. A DBNull in
            ' UserCode or UserName cannot convert to String and lands in the Catch. The Catch
            ' shows the full exception text and returns whatever fields were already assigned.
            If HelpDT.Rows.Count <> 0 Then
                UsersHelp1.Ret = True
                UsersHelp1.userid = HelpDT.Rows(0).Item("UserId")
                UsersHelp1.UserCode = HelpDT.Rows(0).Item("UserCode")
                UsersHelp1.UserName = HelpDT.Rows(0).Item("UserName")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists production processes, optionally leaving out given ids and adding caller-supplied
    ''' conditions. It returns the first HelpDT row as a ProdProcessType with Ret set to True.
    ''' </summary>
    Public Function ProdProcessHelp(Optional ByVal StrDefText As String = "", Optional ByVal strProcessID As String = "", Optional ByVal StrSerCond As String = "", Optional ByVal StrCond1 As String = "") As ProdProcessType
        Dim oFrmHelp As frmHelp
        Dim lstrCriteria As String
        StrColName = New Object(3) {}
        StrColCap = New Object(3) {}
        StrColWidth = New Object(3) {}
        StrColName(0) = "ProdProcessID"
        StrColName(1) = "ProdName"
        StrColName(2) = "ProdPurchase"
        StrColName(3) = "PaidByTorsatra"
        StrColCap(0) = "Process Id"
        StrColCap(1) = "Production Name"
        StrColCap(2) = "ProdPurchase"
        StrColCap(3) = "Paid By Torsatra"
        ' Widths of 0 hide ProdProcessID and ProdPurchase in the grid, but their values are still
        ' returned to the caller.
        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 0
        StrColWidth(3) = 253
        ' lstrCriteria starts as Nothing, which VB concatenation treats as an empty string.
        ' strProcessID is a ready-made id list, so "4,9" becomes " And ProdProcessId Not in
        ' (4,9)".
        If Trim(strProcessID) <> "" Then
            lstrCriteria = lstrCriteria & " And ProdProcessId Not in (" & Trim(strProcessID) & ")"
        End If
        ' StrSerCond and StrCond1 are pasted in unchanged after "Where 1=1". Each must therefore
        ' begin with its own " And" for the SQL to stay valid.
        lstrCriteria = lstrCriteria & StrSerCond
        lstrCriteria = lstrCriteria & StrCond1
        HelpQry = " Select ProdProcessId, ProdName,ProdPurchase,PaidByTorsatra " & _
               "From  tblProdProcessMst  " & _
               "Where 1=1  " & lstrCriteria & _
               " Order by ProdProcessID "
        oFrmHelp = New frmHelp
        If oFrmHelp.PopulateControls(1, "Production  Process Help", 1, Trim(StrDefText), True) = True Then oFrmHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ProdProcessHelp.Ret = True
                ' Fields are read by position, so they depend on the column order in the Select
                ' above. Val turns a non-numeric id into 0, and Trim raises an exception on a
                ' DBNull, which the Catch reports.
                ProdProcessHelp.ProdProcessId = Val(HelpDT.Rows(0).Item(0))
                ProdProcessHelp.ProdName = Trim(HelpDT.Rows(0).Item(1))
                ProdProcessHelp.ProdPurchase = Trim(HelpDT.Rows(0).Item(2))
                ProdProcessHelp.PaidByTorsatra = Trim(HelpDT.Rows(0).Item(3))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Returns the whole HelpDT table instead of one row's fields. When HelpDT has no rows, or
    ''' reading it fails, the function returns Nothing, the default for a DataTable result.
    ''' </summary>
    Public Function ParameterHelp(Optional ByVal strDefText As String = "") As DataTable

        Dim oFrmHelp As frmHelp


        ' Six width slots are filled, but only CompanyId gets a name and caption. That matches the
        ' single column the query selects.
        StrColName = New Object(5) {}
        StrColCap = New Object(5) {}
        StrColWidth = New Object(5) {}
        StrColName(0) = "CompanyId"
        StrColCap(0) = "Company Id"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 80
        HelpQry = " Select CompanyId From tblParameter Order by CompanyId Desc"

        oFrmHelp = New frmHelp
        If oFrmHelp.PopulateControls(1, "Parameters  Details", 1, Trim(strDefText), True) = True Then oFrmHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ParameterHelp = HelpDT
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Parameters Details")
        End Try
    End Function

    ''' <summary>
    ''' Looks up other-goods receipts joined to their purchase header and vendor account. It then
    ''' copies the first chosen row into an OthGRType.
    ''' </summary>
    Public Function OthGRHelp(ByVal DefText As String, ByVal StrCond As String) As OthGRType

        StrColName = New Object(13) {}
        StrColCap = New Object(13) {}
        StrColWidth = New Object(13) {}
        StrColName(0) = "RecsNo"
        StrColName(1) = "RecNO"
        StrColName(2) = "RecDt"
        StrColName(3) = "DcDt"
        StrColName(4) = "Vendor"
        StrColName(5) = "VendorId"
        StrColName(6) = "DCNO"
        StrColName(7) = "Remarks"
        StrColName(8) = "PONO"
        StrColName(9) = "PurNo"
        StrColCap(0) = "GR No"
        StrColCap(1) = "RecNO"
        StrColCap(2) = "RecDt"
        StrColCap(3) = "DcDt"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "VendorID"
        StrColCap(6) = "DCNO"
        StrColCap(7) = "Remarks"
        StrColCap(8) = "PONO"
        StrColCap(9) = "PurNo"
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 150
        StrColWidth(3) = 200
        ' InStr with CompareMethod.Text already ignores case. When the caller's condition mentions
        ' G.AccID, the Vendor column is hidden with width 0; otherwise it is 200 wide. Slots 10 to
        ' 13 stay empty.
        If InStr(LCase(StrCond), "G.Accid", CompareMethod.Text) > 0 Then
            StrColWidth(4) = 0
        Else
            StrColWidth(4) = 200
        End If

        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        ' Joins use commas, with the join conditions in the Where clause. StrCond is appended
        ' straight after them, so it must start with " And". Style 103 turns both dates into
        ' dd/mm/yyyy text, and that text is what RecDt and DcDt receive.
        HelpQry = " Select Distinct H.RecsNo,H.RecNo,convert(char(10),H.RecDt,103) as RecDt,convert(char(10),H.dcDt,103) as DcDt, " & _
               " G.AccName as Vendor,G.AccID as VendorID,H.DCNO,H.Remarks,H.PONO" & _
               ",P.PurNo  from tblGenMst G,tblTrimRecHdr H,tblTrimPurHdr P " & _
               " Where G.AccID=P.VendorID And P.PONO=H.PONO " & StrCond & _
               " Order by H.RecNo Desc "

        Dim oFrmHelp As New frmHelp
        If oFrmHelp.PopulateControls(0, "Others Receipt Help", 1, Trim(DefText), True) = True Then oFrmHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                OthGRHelp.Ret = True
                ' Numeric columns go through Val, so an empty or non-numeric value becomes 0. Text
                ' columns go through Trim, which needs a value that converts to String. A DBNull
                ' there jumps to the Catch and leaves the fields after it unset.
                OthGRHelp.Recsno = Val(HelpDT.Rows(0).Item("RecsNo"))
                OthGRHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNO"))
                OthGRHelp.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                OthGRHelp.DcDt = Trim(HelpDT.Rows(0).Item("DcDt"))
                OthGRHelp.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                OthGRHelp.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                OthGRHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                OthGRHelp.DcNo = Trim(HelpDT.Rows(0).Item("DcNo"))
                OthGRHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                OthGRHelp.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Looks up fabric issues together with their work order, producing unit, booked order and
    ''' delivery account. It returns the first chosen row as a FabIssType.
    ''' </summary>
    Public Function FabIssHelp(ByVal DefText As String, ByVal StrCond As String) As FabIssType
        StrColName = New Object(19) {}
        StrColCap = New Object(19) {}
        StrColWidth = New Object(19) {}

        StrColName(0) = "IssuesNo"
        StrColName(1) = "IssueNO"
        StrColName(2) = "IssueDt"
        StrColName(3) = "WONO"
        StrColName(4) = "WODt"
        StrColName(5) = "Unit"
        StrColName(6) = "UnitId"
        StrColName(7) = "OrderNo"
        StrColName(8) = "Style"
        StrColName(9) = "ArtNo"
        StrColName(10) = "IPONO"
        StrColName(11) = "OrderID"
        StrColName(12) = "Company"
        StrColName(13) = "CompanyID"
        StrColName(14) = "Buyer"
        StrColName(15) = "BuyerId"
        StrColName(16) = "Deliver"
        StrColName(17) = "AccId"
        StrColName(18) = "Remarks"
        StrColName(19) = "Garment"

        StrColCap(0) = "IssueNo"
        StrColCap(1) = "IssueNO"
        StrColCap(2) = "IssueDt"
        StrColCap(3) = "WONO"
        StrColCap(4) = "WODt"
        StrColCap(5) = "Unit"
        StrColCap(6) = "UnitId"
        StrColCap(7) = "OrderNo"
        StrColCap(8) = "Style"
        StrColCap(9) = "ArtNo"
        StrColCap(10) = "IpoNO"
        StrColCap(11) = "OrderID"
        StrColCap(12) = "Company"
        StrColCap(13) = "CompanyID"
        StrColCap(14) = "Buyer"
        StrColCap(15) = "BuyerId"
        StrColCap(16) = "Deliver"
        StrColCap(17) = "AccId"
        StrColCap(18) = "Remarks"
        StrColCap(19) = "Garment"

        ' IssuesNo is shown 50 wide while IssueNO is hidden. The hidden id columns (OrderID,
        ' CompanyID, BuyerId, AccId) also get width 0.
        StrColWidth(0) = 50
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 150
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 100
        StrColWidth(13) = 0
        StrColWidth(14) = 100
        StrColWidth(15) = 0
        StrColWidth(16) = 100
        StrColWidth(17) = 0
        StrColWidth(18) = 100
        StrColWidth(19) = 100

        ' tblGenMst is joined twice: G names the work-order unit and C names the receiving unit in
        ' H.TOUnit, shown as Deliver. The fabric detail tables give one row per matching detail
        ' line. Distinct collapses these to one per issue, because no detail column is selected.
        ' StrCond follows the joins and must start with " And".
        HelpQry = " Select Distinct H.IssuesNo,H.IssueNo,Convert(varchar(10),H.IssueDt,103) as Issuedt,H.WONO,Convert(Varchar(10),W.WODt,103) as WODt, " & _
                  " G.AccName as Unit,W.UnitID,Q.OrderNo,Q.Style,Q.ArtNo,Q.IPONO,Q.OrderID, " & _
                  " Q.Company,Q.companyId,Q.Buyer,Q.BuyerID,C.AccName as Deliver,C.AccID,H.Remarks,Q.Garment  " & _
                  " from  tblFabIssuehdr H,tblWoHdr W,tblGenMst G,QryBookedOrders Q,tblGenMst C,tblBomFabricDtl D,tblFabIssueDtl FD  " & _
                  " Where H.WONO = W.WONO And W.UnitID = G.AccID And Q.OrderId = W.OrderId  " & _
                  " And H.TOUnit=C.AccID And D.WOno=H.WONo And H.IssueNo=FD.IssueNo And D.FabID=Fd.FABID  And D.SPNo=FD.SpNo " & StrCond & _
                  " Order by H.IssueNo Desc"

        Dim oFrmHelp As New frmHelp
        If oFrmHelp.PopulateControls(0, "Fabric Issues Help", 1, Trim(DefText), True) = True Then oFrmHelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabIssHelp.Ret = True
                ' DataRow lookups by name ignore case when unambiguous, so "issuesNo" and
                ' "garment" match the IssuesNo and Garment columns.
                FabIssHelp.IssueSNo = Val(HelpDT.Rows(0).Item("issuesNo"))
                FabIssHelp.Issueno = Val(HelpDT.Rows(0).Item("IssueNo"))
                FabIssHelp.IssueDt = Trim(HelpDT.Rows(0).Item("IssueDt"))
                FabIssHelp.WONO = Val(HelpDT.Rows(0).Item("WONO"))
                FabIssHelp.WoDt = Trim(HelpDT.Rows(0).Item("WODt"))
                FabIssHelp.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                FabIssHelp.unitId = Val(HelpDT.Rows(0).Item("UnitId"))
                FabIssHelp.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo"))
                FabIssHelp.Style = Trim(HelpDT.Rows(0).Item("Style"))
                FabIssHelp.ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo"))
                FabIssHelp.IPONO = Val(HelpDT.Rows(0).Item("IPONO"))
                FabIssHelp.OrderID = Val(HelpDT.Rows(0).Item("OrderId"))
                FabIssHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                FabIssHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
                FabIssHelp.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                FabIssHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                FabIssHelp.Deliver = Trim(HelpDT.Rows(0).Item("Deliver"))
                FabIssHelp.AccId = Val(HelpDT.Rows(0).Item("AccID"))
                FabIssHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                FabIssHelp.Garment = Trim(HelpDT.Rows(0).Item("garment"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
