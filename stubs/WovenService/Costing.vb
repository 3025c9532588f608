' Server stand-in operations of the marketing costing screens: the pre costing and factory costing
' sheets (FrmPreCosting), their amendments, prints and pictures, the global budget
' (frmGlobalBudget_Mst) and the supplier costing (frmSupplierCosting).
Imports System.Text.RegularExpressions

Partial Public Class Operations

    ''' <summary>
    ''' Pre costing save (FrmPreCosting): the DataSet's XML holds tblPreCostHdr and its detail
    ''' tables; the header's OpType says New, Edit or Delete. Answers the costing's number and its
    ''' key, or "0" and the error. A pre costing saved approved (AppFlag Y, as Pre Costing Approval
    ''' sends it) begins its factory costing, which the Factory Costing screen cannot start: the same
    ''' sheet kept as a new factory costing whose Ref_CostNo (the screen's P.CostNo) is the pre
    ''' costing's number, once for each pre costing.
    ''' </summary>
    Public Shared Function bPreCostingSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "xmlDoc"), factory = c.Text("BoolFactory") = "true"
        Dim hdr = ds.Tables("tblPreCostHdr").Rows(0), begins = Not factory AndAlso Db.Text(hdr("OpType")) <> "Delete" AndAlso Db.Text(hdr("AppFlag")) = "Y"
        Dim saved = SaveCosting(ds, IIf(factory, "tblFactoryCost", "tblPreCost"))
        Dim p As New Dictionary(Of String, Object)
        p("@Sno") = Val(saved(0))
        If begins AndAlso Val(saved(0)) <> 0 AndAlso Db.Run("select CostNo from tblFactoryCostHdr where Ref_CostNo = @Sno", p).Tables(0).Rows.Count = 0 Then
            hdr("OpType") = "New"
            hdr("Ref_CostNo") = saved(0)
            SaveCosting(ds, "tblFactoryCost")
        End If
        Return saved
    End Function

    ''' <summary>
    ''' Factory costing save: the same DataSet, kept in the tblFactoryCost tables.
    ''' </summary>
    Public Shared Function bFactoryPreCostingSave(ByVal c As SoapCall) As Object
        Return SaveCosting(c.DataSetArg("CosttDS"), "tblFactoryCost")
    End Function

    Private Shared ReadOnly CostDetails As String() = {"FabricDtl", "TrimDtl", "ProcessDtl", "BreakDownDtl", "DocAttachDtl"}

    Private Shared Function SaveCosting(ByVal ds As DataSet, ByVal prefix As String) As String()
        Try
            Dim hdr = ds.Tables("tblPreCostHdr").Rows(0)
            Dim key = Val(hdr("CostNo")), sno As Long
            Dim p As New Dictionary(Of String, Object)
            Select Case Db.Text(hdr("OpType"))
                Case "New"
                    ' One numbering for pre and factory costings: a costing's key names one of them.
                    key = Val(Db.Text(Db.Run("select max((select ifnull(max(CostNo),0) from tblPreCostHdr), (select ifnull(max(CostNo),0) from tblFactoryCostHdr)) + 1", Nothing).Tables(0).Rows(0)(0)))
                    sno = Val(Db.Text(Db.Run("select ifnull(max(CostSno),0) + 1 from " & prefix & "Hdr", Nothing).Tables(0).Rows(0)(0)))
                Case Else
                    p("@CostNo") = key
                    Dim found = Db.Run("select CostSno from " & prefix & "Hdr where CostNo = @CostNo", p).Tables(0)
                    If found.Rows.Count = 0 Then Return {"0", "Costing " & key & " is not found"}
                    sno = Val(Db.Text(found.Rows(0)(0)))
            End Select
            p("@CostNo") = key
            For Each detail In CostDetails
                Db.Run("delete from " & prefix & detail & " where CostNo = @CostNo", p)
            Next
            Db.Run("delete from " & prefix & "Hdr where CostNo = @CostNo", p)
            If Db.Text(hdr("OpType")) = "Delete" Then
                For Each kept In {"AmendHdr", "AmendBreakDownDtl", "AmendTrimDtl", "AmendProcessDtl"}
                    Db.Run("delete from " & prefix & kept & " where CostNo = @CostNo", p)
                Next
            Else
                hdr("CostNo") = key
                hdr("CostSno") = sno
                Insert(prefix & "Hdr", ds.Tables("tblPreCostHdr"), key)
                For Each detail In CostDetails
                    If ds.Tables.Contains("tblPreCost" & detail) Then Insert(prefix & detail, ds.Tables("tblPreCost" & detail), key)
                Next
            End If
            Return {CStr(sno), CStr(key)}
        Catch ex As Exception
            Return {"0", "Error: " & ex.Message}
        End Try
    End Function

    ''' <summary>
    ''' Pre costing retrieve for Edit: each table of the costing followed by a one-row table that
    ''' names it, the way EditRetrive reads them; the factory costing when BoolFactory.
    ''' </summary>
    Public Shared Function PreCostingRet(ByVal c As SoapCall) As Object
        Dim prefix = IIf(c.Text("BoolFactory") = "true", "tblFactoryCost", "tblPreCost")
        Dim p As New Dictionary(Of String, Object)
        p("@CostNo") = Val(c.Text("lngCostno"))
        Dim sqls As New List(Of KeyValuePair(Of String, String))
        sqls.Add(New KeyValuePair(Of String, String)("tblPreCostHdr",
            "select " & Columns(prefix & "Hdr", "H") & ", ifnull(B.Buyer,'') as Buyer, ifnull(U.UOMDesc,'') as UOMDesc," &
            " ifnull(M.UserName,'') as Merch, ifnull(A.UserName,'') as AppBy, ifnull(D.Division,'') as Division," &
            " ifnull(S.Season,'') as Season, ifnull(G.Garment,'') as Garment, ifnull(F.AccName,'') as FactoryName" &
            " from " & prefix & "Hdr H left join tblBuyerMst B on B.BuyerId = H.BuyerId left join tblUOMMst U on U.UOMId = H.Qty_UOMId" &
            " left join tblUserMst M on M.UserId = H.Merch_UserId left join tblUserMst A on A.UserId = H.App_UserId" &
            " left join tblDivMst D on D.DivId = H.DivId left join tblSeasonMst S on S.SeasonId = H.SeasonId" &
            " left join tblGarmentMst G on G.GarmentId = H.GarmentId left join tblGenMst F on F.AccId = H.FactoryNameId where H.CostNo = @CostNo"))
        sqls.Add(New KeyValuePair(Of String, String)("tblPreCostFabricDtl",
            "select " & Columns(prefix & "FabricDtl", "D") & ", ifnull(F.ItemCode,'') as Fabric, ifnull(F.Content,'') as Content, ifnull(F.GSM,0) as GSM," &
            " ifnull(CU.UOMDesc,'') as ConsUom, ifnull(RU.UOMDesc,'') as RateUOM, ifnull(S.AccName,'') as Supplier, ifnull(T.StylishDesc,'') as StylishDesc" &
            " from " & prefix & "FabricDtl D left join FabricMst F on F.FabId = D.FabId left join tblUOMMst CU on CU.UOMId = D.Cons_UOMId" &
            " left join tblUOMMst RU on RU.UOMId = D.Rate_UOMId left join tblGenMst S on S.AccId = D.SupplierId" &
            " left join tblStylishMst T on T.StylishId = D.StylishId where D.CostNo = @CostNo order by D.Slno"))
        sqls.Add(New KeyValuePair(Of String, String)("tblPreCostTrimDtl",
            "select " & Columns(prefix & "TrimDtl", "D") & ", ifnull(I.ItemDesc,'') as ItemDesc, ifnull(CU.UOMDesc,'') as ConsUOMDesc," &
            " ifnull(RU.UOMDesc,'') as RateUOMDesc, ifnull(S.AccName,'') as Supplier, ifnull(T.StylishDesc,'') as StylishDesc" &
            " from " & prefix & "TrimDtl D left join tblTrimMst I on I.TrimId = D.TrimId left join tblUOMMst CU on CU.UOMId = D.Cons_UOMId" &
            " left join tblUOMMst RU on RU.UOMId = D.Rate_UOMId left join tblGenMst S on S.AccId = D.SupplierId" &
            " left join tblStylishMst T on T.StylishId = D.StylishId where D.CostNo = @CostNo order by D.Slno"))
        sqls.Add(New KeyValuePair(Of String, String)("tblPreCostProcessDtl",
            "select " & Columns(prefix & "ProcessDtl", "D") & ", D.ProdProcessId as ProcesId, ifnull(S.AccName,'') as Supplier, ifnull(T.StylishDesc,'') as StylishDesc" &
            " from " & prefix & "ProcessDtl D left join tblGenMst S on S.AccId = D.SupplierId" &
            " left join tblStylishMst T on T.StylishId = D.StylishId where D.CostNo = @CostNo order by D.Slno"))
        sqls.Add(New KeyValuePair(Of String, String)("tblPreCostBreakDownDtl",
            "select " & Columns(prefix & "BreakDownDtl", "D") & " from " & prefix & "BreakDownDtl D where D.CostNo = @CostNo order by D.Slno"))
        sqls.Add(New KeyValuePair(Of String, String)("tblPreCostDocAttachDtl",
            "select " & Columns(prefix & "DocAttachDtl", "D") & " from " & prefix & "DocAttachDtl D where D.CostNo = @CostNo order by D.Slno"))
        Return Named(sqls, p)
    End Function

    ''' <summary>
    ''' Pre costing print (CostSheetDoc): table 0 the header (with the amendment asked for: its number, date, by and reason), 1 to 3 the fabric, trim and process
    ''' totals, 4 the group names (each group's main fabric), 5 the break down totals, 6 the
    ''' attachments, 7 who made it and when, and 8 the amendment when lngAmendNo names one.
    ''' </summary>
    Public Shared Function PreCostingPrinting(ByVal c As SoapCall) As Object
        Return CostingPrint("tblPreCost", "tblPreCostAmendHdr", Val(c.Text("lngCostNo")), Val(c.Text("lngAmendNo")))
    End Function

    Public Shared Function FactoryCostPrinting(ByVal c As SoapCall) As Object
        Return CostingPrint("tblFactoryCost", "tblFactoryCostAmendHdr", Val(c.Text("lngCostNo")), Val(c.Text("lngAmendNo")))
    End Function

    ''' <summary>
    ''' The factory cost sheet as the buying house (Torsatra) prints it: the same rows, but table 2
    ''' holds each trim line (TTLCost, FromTorsatra), as the sheet sums the trims the factory pays.
    ''' </summary>
    Public Shared Function TorsatraFactoryCostPrinting(ByVal c As SoapCall) As Object
        Return CostingPrint("tblFactoryCost", "tblFactoryCostAmendHdr", Val(c.Text("lngCostNo")), Val(c.Text("lngAmendNo")), True)
    End Function

    Private Shared Function CostingPrint(ByVal prefix As String, ByVal amends As String, ByVal costNo As Long, ByVal amendNo As Long, Optional ByVal trimLines As Boolean = False) As Rows
        Dim p As New Dictionary(Of String, Object)
        p("@CostNo") = costNo
        p("@AmendNo") = amendNo
        Dim groups As New List(Of String)
        For g = 1 To 4
            groups.Add("ifnull(max(case when GroupList = 'Group" & g & "' and MainFabric = 'Y' then ifnull(F.ItemCode,'') end),'') as Group" & g)
        Next
        Dim sql =
            "select H.*, ifnull(B.Buyer,'') as Buyer, ifnull(G.Garment,'') as Garment, ifnull(S.Season,'') as Season, ifnull(C.Company,'') as Company," &
            " ifnull(U.UOMDesc,'') as UOMDesc, ifnull(F.AccName,'') as FactoryName, @AmendNo as AmendNo," &
            " ifnull((select strftime('%d/%m/%Y', AmendDt) from " & amends & " where CostNo = @CostNo and AmendNo = @AmendNo),'') as AmendDt," &
            " ifnull((select Amendby from " & amends & " where CostNo = @CostNo and AmendNo = @AmendNo),'') as Amendby," &
            " ifnull((select AmendReason from " & amends & " where CostNo = @CostNo and AmendNo = @AmendNo),'') as AmendReason from " & prefix & "Hdr H" &
            " left join tblBuyerMst B on B.BuyerId = H.BuyerId left join tblGarmentMst G on G.GarmentId = H.GarmentId" &
            " left join tblSeasonMst S on S.SeasonId = H.SeasonId left join tblCompanyMst C on C.CompanyId = H.CompanyId" &
            " left join tblUOMMst U on U.UOMId = H.Qty_UOMId left join tblGenMst F on F.AccId = H.FactoryNameId where H.CostNo = @CostNo;" &
            "select count(*) as FabricRows, ifnull(sum(Cost_Dzn),0) as FabricCost from " & prefix & "FabricDtl where CostNo = @CostNo;" &
            If(trimLines, "select T.*, ifnull(T.Cost_Dzn,0) as TTLCost from " & prefix & "TrimDtl T where T.CostNo = @CostNo order by T.Slno;",
               "select count(*) as TrimRows, ifnull(sum(Cost_Dzn),0) as TrimCost from " & prefix & "TrimDtl where CostNo = @CostNo;") &
            "select count(*) as ProcessRows, ifnull(sum(Cost_Dzn),0) as ProcessCost from " & prefix & "ProcessDtl where CostNo = @CostNo;" &
            "select " & String.Join(", ", groups) & " from " & prefix & "FabricDtl D left join tblFabricMst F on F.FabId = D.FabId where D.CostNo = @CostNo;" &
            "select count(*) as BreakDownRows, ifnull(sum(Group1),0) as Group1, ifnull(sum(Group2),0) as Group2, ifnull(sum(Group3),0) as Group3, ifnull(sum(Group4),0) as Group4 from " & prefix & "BreakDownDtl where CostNo = @CostNo;" &
            "select count(*) as Attachments from " & prefix & "DocAttachDtl where CostNo = @CostNo;" &
            "select ifnull(U.UserName,'') as CreatedBy, ifnull(strftime('%d/%m/%Y', H.CostDt),'') as CreatedDate from " & prefix & "Hdr H left join tblUserMst U on U.UserId = H.Created_UserId where H.CostNo = @CostNo;" &
            "select AmendNo, strftime('%d/%m/%Y', AmendDt) as AmendDt, Amendby, AmendReason from " & amends & " where CostNo = @CostNo and AmendNo = @AmendNo"
        Dim ds = Db.Run(sql, p)
        If ds.Tables(0).Rows.Count = 0 Then Return New Rows(New DataSet)
        Return New Rows(ds)
    End Function

    ''' <summary>
    ''' An amendment of a pre costing: the header as it stands is kept with the reason; answers the
    ''' amendment's number.
    ''' </summary>
    Public Shared Function PreCostAmend(ByVal c As SoapCall) As Object
        Return Amend("tblPreCost", c)
    End Function

    Public Shared Function FactoryCostAmend(ByVal c As SoapCall) As Object
        Return Amend("tblFactoryCost", c)
    End Function

    Private Shared Function Amend(ByVal prefix As String, ByVal c As SoapCall) As String
        Dim p As New Dictionary(Of String, Object)
        p("@CostNo") = Val(c.Text("lngCostno"))
        p("@Reason") = c.Text("StrReason")
        p("@By") = c.Text("strAmendby")
        Dim kept As New Text.StringBuilder
        For Each detail In {"BreakDownDtl", "TrimDtl", "ProcessDtl"}
            kept.Append("insert into " & prefix & "Amend" & detail & " select *, @AmendNo from " & prefix & detail & " where CostNo = @CostNo;")
        Next
        Return Statement(Function()
                             p("@AmendNo") = Val(Db.Text(Db.Run("select ifnull(max(AmendNo),0) + 1 from " & prefix & "AmendHdr where CostNo = @CostNo", p).Tables(0).Rows(0)(0)))
                             Return Db.Run(
                                 "insert into " & prefix & "AmendHdr select CostNo, @AmendNo, date('now','localtime'), @Reason, @By, FabricCost, TrimCost," &
                                 " ProcessCost, ArrivedPrice_Buyer, ArrivedPrice_Factory, CostSno, CostDt, Style, Orderno, BuyerId, Amended, AppFlag, ImageID from " & prefix & "Hdr where CostNo = @CostNo;" & kept.ToString() &
                                 "update " & prefix & "Hdr set Amended = 'Y', Amendedcount = ifnull(Amendedcount,0) + 1 where CostNo = @CostNo;" &
                                 "select @AmendNo", p)
                         End Function)
    End Function

    ''' <summary>
    ''' The cost review (frmcostreview): each table followed by a one-row table that names it:
    ''' tblNoofAmends (the amendments and the current cost), tblCostingSummary (the break down
    ''' rows of each, by row then amendment, the current one as amendment 100; the reviews read them
    ''' by place, laid out without the sheet's Paid By Torsatra row, so that row is left out), tblFabricDetails
    ''' (the groups' main fabrics), tblTrimsDetailsValues and the process rows the same way, and
    ''' the header.
    ''' </summary>
    Public Shared Function PreCostingSummaryRet(ByVal c As SoapCall) As Object
        Return CostingSummary("tblPreCost", "tblPreCostProcessDtl", "tblPreCostHeader", Val(c.Text("lngCostno")))
    End Function

    Public Shared Function FactoryCostingSummaryRet(ByVal c As SoapCall) As Object
        Return CostingSummary("tblFactoryCost", "tblFactoryCostProcessDtl", "tblFactoryCostHeader", Val(c.Text("lngCostno")))
    End Function

    Private Shared Function CostingSummary(ByVal prefix As String, ByVal processName As String, ByVal headerName As String, ByVal costNo As Long) As DataSet
        Dim p As New Dictionary(Of String, Object)
        p("@CostNo") = costNo
        Dim groups As New List(Of String)
        For g = 1 To 4
            groups.Add("ifnull(max(case when GroupList = 'Group" & g & "' and MainFabric = 'Y' then ifnull(F.ItemCode,'') end),'') as Group" & g)
        Next
        Dim versions = " from (select *, 100 as AmendNo from {0} where CostNo = @CostNo union all select * from {1} where CostNo = @CostNo) D"
        Dim sqls As New List(Of KeyValuePair(Of String, String))
        sqls.Add(New KeyValuePair(Of String, String)("tblNoofAmends", "select count(*) + 1 as NoofAmends from " & prefix & "AmendHdr where CostNo = @CostNo"))
        ' The reviews show the approved group (CnfGroup; Groups its value), with its main fabric's Cons and Rate.
        Dim mainFabric = "(select F.{0} from " & prefix & "FabricDtl F where F.CostNo = @CostNo and F.MainFabric = 'Y' and F.GroupList = 'Group' || max(1, ifnull(cast(H.CnfGroup as integer),1)))"
        sqls.Add(New KeyValuePair(Of String, String)("tblCostingSummary", "select D.CostBreakDown, D.Group1, D.Group2, D.Group3, D.Group4, D.Slno, D.AmendNo," &
            " case cast(H.CnfGroup as integer) when 2 then D.Group2 when 3 then D.Group3 when 4 then D.Group4 else D.Group1 end as Groups, max(1, ifnull(cast(H.CnfGroup as integer),1)) as CnfGroup," &
            " ifnull(" & String.Format(mainFabric, "Cons") & ",0) as Cons, ifnull(" & String.Format(mainFabric, "Rate") & ",0) as Rate" &
            String.Format(versions, prefix & "BreakDownDtl", prefix & "AmendBreakDownDtl") & " join " & prefix & "Hdr H on H.CostNo = @CostNo where D.CostBreakDown <> 'Paid By Torsatra(Pcs)' order by D.Slno, D.AmendNo"))
        sqls.Add(New KeyValuePair(Of String, String)("tblFabricDetails", "select " & String.Join(", ", groups) & " from " & prefix & "FabricDtl D left join tblFabricMst F on F.FabId = D.FabId where D.CostNo = @CostNo"))
        sqls.Add(New KeyValuePair(Of String, String)("tblTrimsDetailsValues", "select D.Slno, ifnull(I.ItemDesc,'') as ItemDesc, D.Cons, D.Rate, D.Cost_Dzn, D.AmendNo" &
            String.Format(versions, prefix & "TrimDtl", prefix & "AmendTrimDtl") & " left join tblTrimMst I on I.TrimId = D.TrimId order by D.Slno, D.AmendNo"))
        sqls.Add(New KeyValuePair(Of String, String)(processName, "select D.Slno, ifnull(D.Process,'') as Process, D.Cost_Dzn, D.AmendNo" &
            String.Format(versions, prefix & "ProcessDtl", prefix & "AmendProcessDtl") & " order by D.Slno, D.AmendNo"))
        sqls.Add(New KeyValuePair(Of String, String)(headerName, "select " & Columns(prefix & "Hdr", "H") & " from " & prefix & "Hdr H where H.CostNo = @CostNo"))
        Return Named(sqls, p)
    End Function

    ''' <summary>
    ''' Runs each query and answers its table followed by a one-row table holding its name.
    ''' </summary>
    Private Shared Function Named(ByVal sqls As List(Of KeyValuePair(Of String, String)), ByVal p As Dictionary(Of String, Object)) As DataSet
        Dim ds As New DataSet
        For Each q In sqls
            Dim t = Db.Run(q.Value, p).Tables(0).Copy()
            t.TableName = "Table" & ds.Tables.Count
            ds.Tables.Add(t)
            Dim n As New DataTable("Table" & ds.Tables.Count)
            n.Columns.Add("TblName")
            n.Rows.Add(q.Key)
            ds.Tables.Add(n)
        Next
        Return ds
    End Function

    ''' <summary>
    ''' The picture of a costing: saved under its id (a new id when 0), answered as ImageData.
    ''' </summary>
    Public Shared Function ImageIdSave(ByVal c As SoapCall) As Object
        Return SaveImage(Val(c.Text("ImageId")), c.Text("Image"), "")
    End Function

    Public Shared Function ImageSave(ByVal c As SoapCall) As Object
        Return SaveImage(Val(c.Text("ImageId")), c.Text("Image"), c.Arg("CommentsDoc").InnerXml)
    End Function

    Private Shared Function SaveImage(ByVal id As Long, ByVal base64 As String, ByVal comments As String) As String
        Dim p As New Dictionary(Of String, Object)
        p("@ImageId") = IIf(id > 0, id, DBNull.Value)
        p("@ImageData") = Convert.FromBase64String(base64)
        p("@Comments") = comments
        Return Statement(Function() Db.Run("insert or replace into tblImageMst (ImageId, ImageData, Comments) values (@ImageId, @ImageData, @Comments);" &
                                           "select ifnull(@ImageId, last_insert_rowid())", p))
    End Function

    Public Shared Function ImageRetrive(ByVal c As SoapCall) As Object
        Dim p As New Dictionary(Of String, Object)
        p("@ImageId") = Val(c.Text("ImageId"))
        Return Db.Run("select ImageId, ImageData from tblImageMst where ImageId = @ImageId", p)
    End Function

    Public Shared Function VImageRetrive(ByVal c As SoapCall) As Object
        Return ImageRetrive(c)
    End Function

    ''' <summary>
    ''' Global budget save (frmGlobalBudget_Mst): tblGlobalBudgetHdr with its Optype, and the
    ''' detail rows; answers the budget's id, or "Error: ...".
    ''' </summary>
    Public Shared Function SaveGlobalBudget(ByVal c As SoapCall) As Object
        Try
            Dim ds = XmlArg(c, "XmlDoc")
            Dim hdr = ds.Tables("tblGlobalBudgetHdr").Rows(0)
            Dim p As New Dictionary(Of String, Object)
            Dim id = Val(hdr("BudgetId"))
            If Db.Text(hdr("Optype")) = "New" Then id = Val(Db.Text(Db.Run("select ifnull(max(BudgetId),0) + 1 from tblGblBudgetHdr", Nothing).Tables(0).Rows(0)(0)))
            p("@BudgetId") = id
            Db.Run("delete from tblGblBudgetDtl where BudgetId = @BudgetId; delete from tblGblBudgetHdr where BudgetId = @BudgetId", p)
            If Db.Text(hdr("Optype")) <> "Delete" Then
                hdr("BudgetId") = id
                Insert("tblGblBudgetHdr", ds.Tables("tblGlobalBudgetHdr"), id, "BudgetId")
                If ds.Tables.Contains("tblGlobalBudgetDtl") Then
                    Dim dtl = ds.Tables("tblGlobalBudgetDtl")
                    If dtl.Columns.Contains("BudgetDtlId") Then dtl.Columns.Remove("BudgetDtlId")
                    Insert("tblGblBudgetDtl", dtl, id, "BudgetId")
                End If
            End If
            Return CStr(id)
        Catch ex As Exception
            Return "Error: " & ex.Message
        End Try
    End Function

    Public Shared Function SelectGblBudgetDtl(ByVal c As SoapCall) As Object
        Dim p As New Dictionary(Of String, Object)
        p("@BudgetId") = Val(c.Text("BudgetId"))
        Return Db.Run("select D.*, ifnull(B.Buyer,'') as Buyer, ifnull(U.UserName,'') as MerchandiserName, ifnull(S.CountryName,'') as SalesCountryName" &
                      " from tblGblBudgetDtl D left join tblBuyerMst B on B.BuyerId = D.BuyerId left join tblUserMst U on U.UserId = D.MerchandiserId" &
                      " left join tblSalesCountryMst S on S.CountryId = D.SalesCountryId where D.BudgetId = @BudgetId order by D.BudgetDtlId", p)
    End Function

    ''' <summary>
    ''' The number of budgets the company has for the year.
    ''' </summary>
    Public Shared Function CheckRecordInYear(ByVal c As SoapCall) As Object
        Dim p As New Dictionary(Of String, Object)
        p("@Year") = CStr(Val(c.Text("Year")))
        p("@CompanyId") = Val(c.Text("CompanyId"))
        Return Db.Run("select count(*) from tblGblBudgetHdr where Year = @Year and CompanyId = @CompanyId", p)
    End Function

    ''' <summary>
    ''' Supplier costing save (frmSupplierCosting): tblSuppCostHdr with its Optype and the process
    ''' rows; answers the supplier cost number, or "Error: ...".
    ''' </summary>
    Public Shared Function BSupplierCostingSave(ByVal c As SoapCall) As Object
        Try
            Dim ds = XmlArg(c, "xmlDoc")
            Dim hdr = ds.Tables("tblSuppCostHdr").Rows(0)
            Dim p As New Dictionary(Of String, Object)
            Dim no = Val(hdr("SuppCostNo"))
            If Db.Text(hdr("Optype")) = "New" Then no = Val(Db.Text(Db.Run("select ifnull(max(SuppCostNo),0) + 1 from tblSuppCostHdr", Nothing).Tables(0).Rows(0)(0)))
            p("@SuppCostNo") = no
            Db.Run("delete from tblSuppCostDtl where SuppCostNo = @SuppCostNo; delete from tblSuppCostHdr where SuppCostNo = @SuppCostNo", p)
            If Db.Text(hdr("Optype")) <> "Delete" Then
                Insert("tblSuppCostHdr", ds.Tables("tblSuppCostHdr"), no, "SuppCostNo")
                If ds.Tables.Contains("tblSuppCostDtl") Then Insert("tblSuppCostDtl", ds.Tables("tblSuppCostDtl"), no, "SuppCostNo")
            End If
            Return CStr(no)
        Catch ex As Exception
            Return "Error: " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' A supplier costing's process rows, then its header (the factory's average cost).
    ''' </summary>
    Public Shared Function SupplierCostNoRetrieve(ByVal c As SoapCall) As Object
        Dim p As New Dictionary(Of String, Object)
        p("@SuppCostNo") = Val(c.Text("strSuppCostNo"))
        Return New Rows(Db.Run("select ProcessDesc, Currc, AvgCost, SuppCost, Slno from tblSuppCostDtl where SuppCostNo = @SuppCostNo order by Slno;" &
                               "select H.*, ifnull(S.AccName,'') as Supplier from tblSuppCostHdr H left join tblGenMst S on S.AccId = H.SupplierId where H.SuppCostNo = @SuppCostNo", p))
    End Function

    ''' <summary>
    ''' An order line's costing for a new supplier costing: first the factory price (the approved
    ''' factory costing's, else the pre costing's), then each process of the costing with its cost.
    ''' </summary>
    Public Shared Function ProcessDescRetrieve(ByVal c As SoapCall) As Object
        Dim p As New Dictionary(Of String, Object)
        p("@OrderId") = Val(c.Text("strOrderId"))
        Dim costNo = "(select case when D.CostNo > 0 then D.CostNo else H.F_CostNo end from tblOrderDtl D join tblOrderHdr H on H.IPONO = D.IPONO where D.OrderId = @OrderId)"
        Return New Rows(Db.Run(
            "select ProcessDesc, AvgCost from (" &
            " select 0 as Slno, 'Factory Price' as ProcessDesc, ifnull((select case when F.FinFactoryPrice > 0 then F.FinFactoryPrice else P.ArrivedPrice_Factory end" &
            " from tblPreCostHdr P left join tblFactoryCostHdr F on F.Ref_CostNo = P.CostSno and F.Approved = 'Y' where P.CostNo = " & costNo & "),0) as AvgCost" &
            " union all select Slno, Process, Cost_Dzn from tblPreCostProcessDtl where CostNo = " & costNo & ") order by Slno", p))
    End Function

    ''' <summary>
    ''' A supplier costing's print: its header, its process rows, and who confirmed it.
    ''' </summary>
    Public Shared Function SupplierCostPrintRet(ByVal c As SoapCall) As Object
        Dim p As New Dictionary(Of String, Object)
        p("@SuppCostNo") = Val(c.Text("lngCostno"))
        Return New Rows(Db.Run("select AvgCost, SuppCost, ifnull(Unit,'') as Unit, ConfimCost from tblSuppCostHdr where SuppCostNo = @SuppCostNo;" &
                               "select SuppCostNo, ProcessDesc, Currc, AvgCost, SuppCost from tblSuppCostDtl where SuppCostNo = @SuppCostNo order by Slno;" &
                               "select H.ConfimCost, ifnull(strftime('%d/%m/%Y', H.ConfirmDt),'') as ConfirmDt, ifnull(U.UserName,'') as UserName" &
                               " from tblSuppCostHdr H left join tblUserMst U on U.UserId = H.Confimby where H.SuppCostNo = @SuppCostNo", p))
    End Function

    ''' <summary>
    ''' The picture of an order line's costing, as SampPic.
    ''' </summary>
    Public Shared Function PhotoRetrive(ByVal c As SoapCall) As Object
        Dim p As New Dictionary(Of String, Object)
        p("@OrderId") = Val(c.Text("lngCostno"))
        Return Db.Run("select I.ImageData as SampPic from tblOrderDtl D join tblOrderHdr H on H.IPONO = D.IPONO" &
                      " join tblPreCostHdr P on P.CostNo = case when D.CostNo > 0 then D.CostNo else H.F_CostNo end" &
                      " join tblImageMst I on I.ImageId = P.ImageID where D.OrderId = @OrderId", p)
    End Function

    ''' <summary>
    ''' The service's address, from which the approval mails of the costing build their links; the
    ''' stand-in has one address inside and outside.
    ''' </summary>
    Public Shared Function GetURL(ByVal c As SoapCall) As Object
        Return Soap.Address
    End Function

    Public Shared Function GetURLOutSide(ByVal c As SoapCall) As Object
        Return Soap.Address
    End Function

    ''' <summary>
    ''' The columns of a table, each read as text where it is null, so that the screens' Trim and
    ''' Val read every one; the approval date as dd/MM/yyyy.
    ''' </summary>
    Private Shared Function Columns(ByVal table As String, ByVal alias_ As String) As String
        Dim names As New List(Of String)
        For Each r As DataRow In Db.Run("pragma table_info(" & table & ")", Nothing).Tables(0).Rows
            Dim value = alias_ & ".[" & r("name") & "]"
            If r("name") = "AppDt" Then value = "strftime('%d/%m/%Y'," & value & ")"
            names.Add("ifnull(" & value & ",'') as [" & r("name") & "]")
        Next
        Return String.Join(", ", names)
    End Function

    ''' <summary>
    ''' Writes the rows of a sent table into a table of the database, the columns both hold, with
    ''' the key column set to key; dates sent as yyyyMMdd are kept as yyyy-MM-dd.
    ''' </summary>
    Private Shared Sub Insert(ByVal table As String, ByVal rows As DataTable, ByVal key As Long, Optional ByVal keyColumn As String = "CostNo")
        Dim known As New List(Of String)
        For Each r As DataRow In Db.Run("pragma table_info(" & table & ")", Nothing).Tables(0).Rows
            known.Add(LCase(r("name")))
        Next
        For Each r As DataRow In rows.Rows
            Dim names As New List(Of String), values As New Dictionary(Of String, Object)
            For Each col As DataColumn In rows.Columns
                If Not known.Contains(LCase(col.ColumnName)) Then Continue For
                Dim v As Object = IIf(LCase(col.ColumnName) = LCase(keyColumn), key, r(col))
                If TypeOf v Is String AndAlso Regex.IsMatch(v, "^\d{8}$") AndAlso Regex.IsMatch(col.ColumnName, "(Dt|Date|On)$", RegexOptions.IgnoreCase) Then
                    v = v.Substring(0, 4) & "-" & v.Substring(4, 2) & "-" & v.Substring(6, 2)
                End If
                names.Add("[" & col.ColumnName & "]")
                values("@p" & values.Count) = v
            Next
            Db.Run("insert into " & table & " (" & String.Join(",", names) & ") values (" & String.Join(",", values.Keys) & ")", values)
        Next
    End Sub

End Class
