' Server stand-in operations of the critical path screens: the task templates (frmTrackAssignment),
' the critical paths (Form1), the task updates and their notes (frmCriticalPathUpdate), the T&A
' status (frmCriticalPathrRPTs), the T&A schedule (frmShedTA), the alerts (FrmAlerts) and the
' target chat (FrmAlert), each on the tables of db/schema/criticalpath.sql.
Partial Public Class Operations

    Const TemplateSql As String =
        "select A.Type, A.TrackID, M.TrackName, A.Days, A.DependID, ifnull(D.TrackName, '') as Depend, A.TaskGroup, A.UserList " &
        "from tblTrackAssign A join tblTrackMst M on M.TrackId = A.TrackID left join tblTrackMst D on D.TrackId = A.DependID "

    ''' <summary>The four fixed task lists (R, S, E, G) that frmTrackAssignment shows.</summary>
    Public Shared Function GetTaskAssignMent(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(TemplateSql & "where A.Type in ('R','S','E','G') order by A.Type, A.Slno", Nothing))
    End Function

    ''' <summary>The tasks of one template, in their order.</summary>
    Public Shared Function TATemplateRet(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(TemplateSql & "where A.Type = @Type order by A.Slno", Named("@Type", c.Text("StrDays"))))
    End Function

    Public Shared Function vGetTATemplatePrint(ByVal c As SoapCall) As Object
        Return TATemplateRet(c)
    End Function

    ''' <summary>
    ''' Replaces the template's rows by those sent (Data: a DataSet's GetXml with TrackAssign rows);
    ''' a Delete removes them. "" when done.
    ''' </summary>
    Public Shared Function TATemplateSave(ByVal c As SoapCall) As Object
        Dim rows = XmlTables(c.Text("Data"))
        Dim mode = c.Text("StrMode")
        Return Statement(Function()
                             Db.Run("delete from tblTrackAssign where Type = @Type", Named("@Type", c.Text("StrDays")))
                             If mode <> "Delete" Then InsertRows(rows, "TrackAssign", "tblTrackAssign")
                             Return New DataSet
                         End Function)
    End Function

    ''' <summary>Replaces the four fixed task lists by those sent.</summary>
    Public Shared Function SaveTrackAssignment(ByVal c As SoapCall) As Object
        Dim rows = XmlTables(c.Text("Data"))
        Return Statement(Function()
                             Db.Run("delete from tblTrackAssign where Type in ('R','S','E','G')", Nothing)
                             InsertRows(rows, "TrackAssign", "tblTrackAssign")
                             Return New DataSet
                         End Function)
    End Function

    ''' <summary>
    ''' Saves a new critical path (its Header, Detail and UserDetail tables) and answers its number; the
    ''' order is marked as having one (TAStatus), as the IPO lookup of a new path reads it.
    ''' </summary>
    Public Shared Function InsertCriticalPath(ByVal c As SoapCall) As Object
        Dim cp = c.DataSetArg("CriticalPathS")
        Dim no = CInt(Db.Run("select ifnull(max(TANo), 0) + 1 from tblCPhdr", Nothing).Tables(0).Rows(0)(0))
        Dim h = cp.Tables("Header").Rows(0)
        Dim values = HeaderValues(h, no)
        values("@EntryUserID") = h("CreatorID")
        Db.Run("insert into tblCPhdr (TANo, TADt, Type, CompanyID, BuyerID, Ipono, SampleID, SampleNo, SampleDate, OrderNo, Qty, UOM, " &
               "OrderDate, ShipDt, Style, SeasonID, GarmentID, PlanDtBasedOn, PlanDtType, PlanBaseDate, EntryUserID, EntryDt, LstModifyId, LstUpdDt, Closed, Template_Type) " &
               "values (@TANo, @TADt, @Type, @CompanyID, @BuyerID, @Ipono, @SampleID, @SampleNo, @SampleDate, @OrderNo, @Qty, @UOM, @OrderDate, @ShipDt, @Style, " &
               "@SeasonID, @GarmentID, @PlanDtBasedOn, @PlanDtType, @PlanBaseDate, @EntryUserID, datetime('now','localtime'), @EntryUserID, datetime('now','localtime'), @Closed, @Template_Type); " &
               "update tblOrderHdr set TAStatus = 'Y' where IPONO = @Ipono and @Type = 'B'", values)
        SaveTasks(cp, no)
        Return no
    End Function

    ''' <summary>Writes the edited header, tasks and users over the saved ones; a user keeps the state of a task already reported.</summary>
    Public Shared Function UpdateCriticalPath(ByVal c As SoapCall) As Object
        Dim cp = c.DataSetArg("CriticalPathS")
        Dim h = cp.Tables("Header").Rows(0)
        Dim no = CInt(h("CriticalPathNo"))
        Dim values = HeaderValues(h, no)
        values("@LstModifyId") = h("LastUpdaterID")
        Db.Run("update tblCPhdr set CompanyID = @CompanyID, BuyerID = @BuyerID, Ipono = @Ipono, SampleID = @SampleID, SampleNo = @SampleNo, " &
               "SampleDate = @SampleDate, OrderNo = @OrderNo, Qty = @Qty, UOM = @UOM, OrderDate = @OrderDate, ShipDt = @ShipDt, Style = @Style, " &
               "SeasonID = @SeasonID, GarmentID = @GarmentID, PlanDtBasedOn = @PlanDtBasedOn, PlanDtType = @PlanDtType, PlanBaseDate = @PlanBaseDate, " &
               "LstModifyId = @LstModifyId, LstUpdDt = datetime('now','localtime'), Closed = @Closed, Template_Type = @Template_Type where TANo = @TANo", values)
        SaveTasks(cp, no)
        Return True
    End Function

    Public Shared Function DeleteCriticalPath(ByVal c As SoapCall) As Object
        Dim no = Named("@TANo", c.DataSetArg("CriticalPathS").Tables("Header").Rows(0)("CriticalPathNo"))
        Db.Run("update tblOrderHdr set TAStatus = 'N' where IPONO = (select Ipono from tblCPhdr where TANo = @TANo and Type = 'B'); " &
               "delete from tblCPhistorydtl where TANo = @TANo; delete from tblCPuserdtl where TANo = @TANo; " &
               "delete from tblCPdtl where TANo = @TANo; delete from tblCPhdr where TANo = @TANo", no)
        Return True
    End Function

    Private Shared Function HeaderValues(ByVal h As DataRow, ByVal no As Integer) As Dictionary(Of String, Object)
        Dim v As New Dictionary(Of String, Object)
        v("@TANo") = no
        v("@TADt") = DateText(h("CriticalPathDate"))
        v("@Type") = IIf(CBool(h("OrderTypeIsBulk")), "B", "S")
        For Each name In {"CompanyID", "BuyerID", "Ipono", "SampleID", "SampleNo", "OrderNo", "UOM", "Style", "SeasonID", "GarmentID"}
            v("@" & name) = h(name)
        Next
        v("@SampleDate") = DateText(h("SampleDate"))
        v("@Qty") = Val(h("OrderQty").ToString)
        v("@OrderDate") = DateText(h("OrderDate"))
        v("@ShipDt") = DateText(h("ShipDate"))
        v("@PlanDtBasedOn") = Mid("OSC", CInt(h("PlanDateBasedOn")) + 1, 1)
        v("@PlanDtType") = IIf(CBool(h("PlanDateIsForward")), "F", "B")
        v("@PlanBaseDate") = DateText(h("PlanBasedOnDate"))
        v("@Closed") = IIf(CBool(h("Closed")), "Y", "N")
        v("@Template_Type") = h("Template")
        Return v
    End Function

    ''' <summary>The tasks and their users anew; a task keeps its first planned date, a user its state.</summary>
    Private Shared Sub SaveTasks(ByVal cp As DataSet, ByVal no As Integer)
        Dim old = Db.Run("select TrackID, First_PlannedDt from tblCPdtl where TANo = @TANo; " &
                         "select TrackID, ColorID, UserID, ActualDt, Status, Remarks from tblCPuserdtl where TANo = @TANo", Named("@TANo", no))
        Db.Run("delete from tblCPdtl where TANo = @TANo; delete from tblCPuserdtl where TANo = @TANo", Named("@TANo", no))
        Dim slno = 0
        For Each d As DataRow In cp.Tables("Detail").Rows
            slno += 1
            Dim v = Named("@TANo", no)
            v("@TaSlno") = slno
            v("@TrackID") = d("TaskID")
            Dim first = old.Tables(0).Select("TrackID = " & CInt(d("TaskID")))
            v("@First") = If(first.Length > 0, first(0)("First_PlannedDt"), DateText(d("PlannedDate")))
            v("@PlannedDt") = DateText(d("PlannedDate"))
            v("@LeadDays") = d("Days")
            v("@Depend") = d("DependantTaskID")
            v("@TaskGroup") = IIf(CBool(d("IsTaskColorWise")), "C", "D")
            Db.Run("insert into tblCPdtl (TANo, TaSlno, TrackID, First_PlannedDt, PlannedDt, LeadDays, Depend_TrackID, TaskGroup) " &
                   "values (@TANo, @TaSlno, @TrackID, @First, @PlannedDt, @LeadDays, @Depend, @TaskGroup)", v)
        Next
        For Each u As DataRow In cp.Tables("UserDetail").Rows
            Dim v = Named("@TANo", no)
            v("@TrackID") = u("TaskID")
            v("@UserID") = u("UserID")
            Dim was = old.Tables(1).Select("TrackID = " & CInt(u("TaskID")) & " and UserID = " & CInt(u("UserID")))
            ' A task not yet done shows its planned date as the date to complete it on.
            Dim planned = cp.Tables("Detail").Select("TaskID = " & CInt(u("TaskID")))
            v("@ActualDt") = If(was.Length > 0, was(0)("ActualDt"), If(planned.Length > 0, DateText(planned(0)("PlannedDate")), DBNull.Value))
            v("@Status") = If(was.Length > 0, was(0)("Status"), "N")
            v("@Remarks") = If(was.Length > 0, was(0)("Remarks"), "")
            Db.Run("insert into tblCPuserdtl (TANo, TrackID, ColorID, UserID, ActualDt, Status, Remarks) " &
                   "values (@TANo, @TrackID, 0, @UserID, @ActualDt, @Status, @Remarks)", v)
        Next
    End Sub

    ''' <summary>Each task row sent: its completion (Status Y with the date, or N) and remarks for that user and colour.</summary>
    Public Shared Function UpdateTask(ByVal c As SoapCall) As Object
        For Each t As DataRow In c.DataSetArg("DS").Tables("Task").Rows
            Dim v = TaskKey(t)
            Dim done = Not IsDBNull(t("Completed")) AndAlso CBool(t("Completed"))
            v("@Status") = IIf(done, "Y", "N")
            v("@ActualDt") = DateText(t("CompletedDate"))
            v("@Remarks") = t("Remarks")
            Db.Run("update tblCPuserdtl set Status = @Status, ActualDt = @ActualDt, Remarks = @Remarks " &
                   "where TANo = @TANo and TrackID = @TrackID and ColorID = @ColorID and UserID = @UserID", v)
        Next
        Return ""
    End Function

    ''' <summary>The new note (the last WIP row) of the task at TaskIndex.</summary>
    Public Shared Function InsertWIP(ByVal c As SoapCall) As Object
        Dim ds = c.DataSetArg("DS")
        Dim v = TaskKey(ds.Tables("Task").Rows(CInt(c.Text("TaskIndex"))))
        Dim wip = ds.Tables("WIP").Rows(ds.Tables("WIP").Rows.Count - 1)
        v("@WIPDt") = IIf(IsDBNull(wip("Date")), Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), Db.Text(wip("Date")))
        v("@WIP") = wip("Comments")
        Db.Run("insert into tblCPhistorydtl (TANo, TrackId, ColorId, UserId, WIPDt, WIP) values (@TANo, @TrackID, @ColorID, @UserID, @WIPDt, @WIP)", v)
        Return ""
    End Function

    Private Shared Function TaskKey(ByVal t As DataRow) As Dictionary(Of String, Object)
        Dim v = Named("@TANo", t("TAno"))
        v("@TrackID") = t("TaskID")
        v("@ColorID") = t("ColorID")
        v("@UserID") = t("UserID")
        Return v
    End Function

    ''' <summary>The picture of the order (its header's F_ImageId), as ImageData.</summary>
    Public Shared Function GetImage(ByVal c As SoapCall) As Object
        Return Db.Run("select I.ImageData from tblOrderHdr H join tblImageMst I on I.ImageId = H.F_ImageId where H.IPONO = @Ipono",
                      Named("@Ipono", Val(c.Text("Ipono"))))
    End Function

    ''' <summary>An alert (tblalertmsg row and the users it goes to, tblalertmsgDtl); answers its number.</summary>
    Public Shared Function KAlertMessageSend(ByVal c As SoapCall) As Object
        Dim ds = XmlNodeTables(c.Arg("xmlDoc"))
        Dim m = ds.Tables("tblalertmsg").Rows(0)
        Dim no = CInt(Db.Run("select ifnull(max(AltertId), 0) + 1 from tblalertmsg", Nothing).Tables(0).Rows(0)(0))
        Dim v = Named("@Id", no)
        v("@Msg") = m("AlertMsg") : v("@Subj") = m("AlertSubj") : v("@Priority") = Val(m("Alertpriority").ToString)
        v("@CrBy") = Val(m("AlertCrby").ToString) : v("@LifeTime") = Val(m("AlertLifeTime").ToString) : v("@PId") = Val(m("PAlertId").ToString)
        Db.Run("insert into tblalertmsg (AltertId, AlMsg, AlSubj, AlPriority, AlCrBy, AlLifeTime, PAlertId) values (@Id, @Msg, @Subj, @Priority, @CrBy, @LifeTime, @PId)", v)
        For Each u As DataRow In ds.Tables("tblalertmsgDtl").Rows
            v("@UserId") = Val(u("UserId").ToString)
            Db.Run("insert into tblalertmsgDtl (AltertId, UserId) values (@Id, @UserId)", v)
        Next
        Return no.ToString
    End Function

    ''' <summary>A chat message, one row a user it goes to; answers the number of the last.</summary>
    Public Shared Function ChartMsgInsert(ByVal c As SoapCall) As Object
        Dim last = ""
        For Each m As DataRow In XmlNodeTables(c.Arg("xmlDoc")).Tables("tblalertmsg").Rows
            Dim v = Named("@UserId", Val(m("UserId").ToString))
            v("@FromUserId") = Val(m("FromUserId").ToString)
            v("@Msg") = m("Msg")
            last = Db.Text(Db.Run("insert into tblChatMsg (UserId, FromUserId, Msg) values (@UserId, @FromUserId, @Msg); select last_insert_rowid()", v).Tables(0).Rows(0)(0))
        Next
        Return last
    End Function

    Const TrackFrom As String =
        " from tblCPhdr T join tblCPdtl TD on TD.TANo = T.TANo join tblCPuserdtl TU on TU.TANo = TD.TANo and TU.TrackID = TD.TrackID " &
        " join tblOrderHdr H on H.IPONO = T.Ipono join tblOrderDtl O on O.IPONO = T.Ipono left join tblOrderDtl HH on HH.OrderId = O.OrderId " &
        " left join tblGarmentMst G on G.GarmentId = T.GarmentID left join tblBuyerMst B on B.BuyerId = T.BuyerID left join tblUserMst U on U.UserId = TU.UserID " &
        " left join (select Type as TemplateType, max(TemplateGroup) as TemplateGroup from tblTrackAssign group by Type) TG on TG.TemplateType = T.Template_Type where T.Type = 'B' "

    ''' <summary>
    ''' The critical path status (frmCriticalPathrRPTs, Tag TRACKSTATUS, for frmTandATracking): the
    ''' tasks (of the template chosen), the orders with a path, and each order's task, user, planned
    ''' and actual dates and the days late, the order lines and the tasks' notes. The conditions come as the screen writes them over the
    ''' path (T, TD, TU), the order (H, HH, O), garment (G) and template group.
    ''' </summary>
    Public Shared Function GetTA(ByVal c As SoapCall) As Object
        Dim taskCond = c.Text("TrackIdCond"), userCond = c.Text("TrackCond"), cond = c.Text("StrCond")
        Return Db.Query("select TD.TrackID as TrackId, M.TrackName from tblTrackAssign TD join tblTrackMst M on M.TrackId = TD.TrackID where 1=1 " &
                        taskCond & " " & c.Text("StrTempType") & " group by TD.TrackID, M.TrackName order by min(TD.Slno), TD.TrackID;" &
                        "select T.Ipono, T.TANo as TaNo, T.Style, ifnull(B.Buyer, '') as Buyer, strftime('%d/%m/%Y', min(O.ShipDt)) as ShipDDt, " &
                        "cast(julianday(min(O.ShipDt)) - julianday(date('now','localtime')) as integer) as ToGo, T.Qty as OrderQty" & TrackFrom & cond & " " & userCond & " " & taskCond &
                        " group by T.TANo order by T.Ipono;" &
                        "select T.Ipono as IPONO, TD.TrackID as Trackid, T.TANo as TaNo, TU.Status, TU.UserID as UserId, ifnull(U.UserName, '') as UserName, ifnull(TU.Remarks, '') as Remarks, " &
                        "strftime('%d/%m/%Y', TD.PlannedDt) as PlanDt, case when TU.Status = 'Y' then strftime('%d/%m/%Y', TU.ActualDt) else '' end as ActualDt, " &
                        "cast(julianday(case when TU.Status = 'Y' then TU.ActualDt else date('now','localtime') end) - julianday(TD.PlannedDt) as integer) as Devation" &
                        TrackFrom & cond & " " & userCond & " " & taskCond & " group by T.TANo, TD.TrackID, TU.UserID order by T.Ipono, TD.TaSlno;" &
                        "select L.IPONO, L.Style, L.OrderNo, strftime('%d/%m/%Y', L.OrderDt) as OrderDt, ifnull(S.Season, '') as Season, ifnull(GM.Garment, '') as Garment, L.Qty, " &
                        "strftime('%d/%m/%Y', L.ShipDt) as ShipDt, cast(julianday(L.ShipDt) - julianday(date('now','localtime')) as integer) as ToGo, ifnull(L.ShipMode, '') as ShipMode, " &
                        "ifnull(CO.Country, '') as Country, L.FabSpec, L.TrimSpec, L.WdQty as WDQty from tblOrderDtl L left join tblSeasonMst S on S.SeasonId = L.SeasonId " &
                        "left join tblGarmentMst GM on GM.GarmentId = L.GarmentId left join tblCountryMst CO on CO.CountryId = L.CountryId " &
                        "where L.IPONO in (select T.Ipono" & TrackFrom & cond & " " & userCond & " " & taskCond & ") order by L.IPONO, L.OrderId;" &
                        "select W.TANo as TaNo, W.UserId, W.TrackId, strftime('%d/%m/%Y %H:%M', W.WIPDt) as WorkDt, W.WIP as WorkDesc from tblCPhistorydtl W " &
                        "where W.TANo in (select T.TANo" & TrackFrom & cond & " " & userCond & " " & taskCond & ") order by W.WIPDt")
    End Function

    ''' <summary>
    ''' A T&A schedule (frmShedTA): Data is its Root document (tblTAhdr, tbltadtl, tblTAUserDtl), which replaces
    ''' the schedule TaNO, or makes a new one; Mode Delete removes it. Answers the schedule's number.
    ''' </summary>
    Public Shared Function SheduleTA(ByVal c As SoapCall) As Object
        Dim mode = c.Text("Mode"), no = CInt(Val(c.Text("TaNO")))
        Dim v = Named("@TANo", no)
        If mode = "New" Then v("@TANo") = CInt(Db.Run("select ifnull(max(TANo), 0) + 1 from tblTAhdr", Nothing).Tables(0).Rows(0)(0))
        Return Statement(Function()
                             Db.Run("delete from tblTAUserDtl where TANo = @TANo; delete from tbltadtl where TANo = @TANo; delete from tblTAhdr where TANo = @TANo", v)
                             If mode = "Delete" Then Return New DataSet
                             Dim ds = XmlTables(c.Text("Data"))
                             For Each t As DataTable In ds.Tables
                                 For Each r As DataRow In t.Rows
                                     r("TANo") = v("@TANo")
                                     ' Dates come month first (MM/dd/yyyy, with a time for TADt); they are kept as yyyy-MM-dd.
                                     For Each col In {"TADt", "RefDt", "PlannedDt", "ActualDt"}
                                         If t.Columns.Contains(col) AndAlso Not IsDBNull(r(col)) Then r(col) = Date.Parse(CStr(r(col)), Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd")
                                     Next
                                 Next
                             Next
                             InsertRows(ds, "tblTAhdr", "tblTAhdr")
                             InsertRows(ds, "tbltadtl", "tbltadtl")
                             InsertRows(ds, "tblTAUserDtl", "tblTAUserDtl")
                             Return Db.Run("select @TANo", v)
                         End Function)
    End Function

    Private Shared Function Named(ByVal name As String, ByVal value As Object) As Dictionary(Of String, Object)
        Dim v As New Dictionary(Of String, Object)
        v(name) = value
        Return v
    End Function

    ''' <summary>A date as the tables keep it (yyyy-MM-dd), null when there is none.</summary>
    Private Shared Function DateText(ByVal value As Object) As Object
        If IsDBNull(value) OrElse Not IsDate(value) Then Return DBNull.Value
        Return CDate(value).ToString("yyyy-MM-dd")
    End Function

    ''' <summary>A DataSet's GetXml sent as text.</summary>
    Private Shared Function XmlTables(ByVal xml As String) As DataSet
        Dim ds As New DataSet
        If xml <> "" Then ds.ReadXml(New StringReader(xml))
        Return ds
    End Function

    ''' <summary>A DataSet's GetXml sent as an XmlNode argument.</summary>
    Private Shared Function XmlNodeTables(ByVal arg As XmlElement) As DataSet
        Dim ds As New DataSet
        For Each n As XmlNode In arg.ChildNodes
            If n.NodeType = XmlNodeType.Element Then ds.ReadXml(New XmlNodeReader(n))
        Next
        Return ds
    End Function

    ''' <summary>Inserts the rows of the named table into the target table, each column that the target holds.</summary>
    Private Shared Sub InsertRows(ByVal ds As DataSet, ByVal name As String, ByVal target As String)
        If Not ds.Tables.Contains(name) Then Return
        Dim columns As New List(Of String)
        For Each r As DataRow In Db.Run("pragma table_info(" & target & ")", Nothing).Tables(0).Rows
            If ds.Tables(name).Columns.Contains(r("name").ToString) Then columns.Add(r("name").ToString)
        Next
        Dim sql = "insert into " & target & " (" & String.Join(",", columns) & ") values (@" & String.Join(",@", columns) & ")"
        For Each r As DataRow In ds.Tables(name).Rows
            Dim v As New Dictionary(Of String, Object)
            For Each col In columns
                v("@" & col) = r(col)
            Next
            Db.Run(sql, v)
        Next
    End Sub

End Class
