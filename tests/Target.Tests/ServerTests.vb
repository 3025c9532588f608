Imports System.Web.Services.Protocols
Imports Xunit

' The program's proxy against the server stand-in: the start, the login and the generic operations.
<Collection("WovenService")>
Public Class ServerTests
    Implements IClassFixture(Of WovenServiceFixture)
    ''' <summary>
    ''' The fixture is injected once per test class, so the rows that the tests below insert or
    ''' update persist across this class's tests.
    ''' </summary>
    Private ReadOnly Server As WovenServiceFixture

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
    End Sub

    ' An XmlNode result read as the program's callers read it.
    Private Shared Function Tables(ByVal node As Xml.XmlNode) As DataSet
        ' ReadXml infers the schema from the node. Tables come back in the order the server wrote
        ' them, which is why the tests address them by index.
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(node))
        Return ds
    End Function

    <Fact>
    Public Sub LoginRetAnswersTheTablesTheLoginReads()
        ' Only tables 0, 1, 2, 4, 5 and 7 are checked. Each row's values go through & or
        ' String.Join, so they are compared as text.
        Dim ds = Tables(Server.Service().LoginRet())
        Assert.Equal("Company", ds.Tables(0).Columns(0).ColumnName)
        Assert.Equal("TARGET GARMENTS|1", ds.Tables(0).Rows(0)("Company") & "|" & ds.Tables(0).Rows(0)("CompanyId"))
        With ds.Tables(1).Rows(0)
            Assert.Equal("1|ADMIN|Administrator|admin|ADMIN|N|N", String.Join("|", .Item("UserId"), .Item("UserCode"), .Item("UserName"), .Item("Password"), .Item("Dept"), .Item("PatDept"), .Item("SampDept")))
        End With
        ' The server formats the current date as dd/MM/yyyy, so the expected text is built from
        ' the test machine's Today.
        Assert.Equal(Today.ToString("dd/MM/yyyy"), ds.Tables(2).Rows(0)("CurDt"))
        Assert.Equal("Company", ds.Tables(4).Rows(0)(0))
        Assert.Equal("No. 1, Main Road||Tiruppur", ds.Tables(5).Rows(0)("Addr1") & "|" & ds.Tables(5).Rows(0)("Addr2") & "|" & ds.Tables(5).Rows(0)("City"))
        ' Table 7 holds two rows. Row 1 is the unit with type U and typeId 1.
        Assert.Equal(2, ds.Tables(7).Rows.Count)
        Assert.Equal("MAIN UNIT|U|1", ds.Tables(7).Rows(1)("unitname") & "|" & ds.Tables(7).Rows(1)("Type") & "|" & ds.Tables(7).Rows(1)("typeId"))
    End Sub

    ' RetUser's own query (modCommon), in SQL Server's dialect.
    <Fact>
    Public Sub ExecuteQueryAnswersRetUsersQuery()
        ' MailId has no isnull, unlike the other columns. It is the empty last field in the
        ' expected text.
        Dim ds = Tables(Server.Service().ExecuteQuery("Select isnull(UserCode,'') as UserCode,isnull(UserName,'') as UserName,isnull(PatDept,'N') as PatDept,Isnull(SampDept,'N') as SampDept,Isnull(Dept,'') as Dept,Isnull(BuyerLog,'N') as BuyerLog,Isnull(AdvOpts,'Y') as AdvOpts,MailId From tblUserMst Where UserId=1"))
        With ds.Tables(0).Rows(0)
            Assert.Equal("ADMIN|Administrator|N|N|ADMIN|N|Y|", String.Join("|", .Item("UserCode"), .Item("UserName"), .Item("PatDept"), .Item("SampDept"), .Item("Dept"), .Item("BuyerLog"), .Item("AdvOpts"), .Item("MailId")))
        End With
    End Sub

    <Fact>
    Public Sub TheLoginsUpdateIsSeenByALaterQuery()
        ' This is the same format string the login writes into LogTime. It is compared verbatim
        ' after the round trip.
        Dim logTime = Format(Now, "MMM dd - yy hh:mm")
        Server.Service().ExecuteQuery("Update tblUserMst Set Logged = 1 ,LogTime = '" & logTime & "'  Where UserID = 1")
        Dim ds = Tables(Server.Service().ExecuteQuery("Select Logged, LogTime From tblUserMst Where UserId = 1"))
        ' Logged is reset before asserting, so a failed assertion still leaves the seed user
        ' logged out for later tests in this class.
        Server.Service().ExecuteQuery("Update tblUserMst Set Logged = 0 Where UserID = 1")
        Assert.Equal("1|" & logTime, ds.Tables(0).Rows(0)("Logged") & "|" & ds.Tables(0).Rows(0)("LogTime"))
    End Sub

    <Fact>
    Public Sub FillDatasetFromQueryBindsTheParametersByName()
        ' The proxy's own SqlParameter type is passed as an array. ParameterName keeps its leading
        ' @.
        Dim parameters() As Target.WovenServ.SqlParameter = {New Target.WovenServ.SqlParameter With {.ParameterName = "@Code", .Value = "ADMIN"}}
        Dim node = Server.Service().FillDatasetFromQuery("Select UserName From tblUserMst Where UserCode = @Code", parameters)
        Assert.Equal("Administrator", Tables(node).Tables(0).Rows(0)("UserName"))
        ' After the call, the caller's parameter array still carries the name it sent.
        Assert.Equal("@Code", parameters(0).ParameterName)
    End Sub

    ' The alerts the main window shows at login: RetAlertMsg with @userID as frmMain sends it, and
    ' the alert help's own query with its CONVERT(..., 103).
    <Fact>
    Public Sub FillDatasetFromProcedureAnswersTheUsersAlerts()
        Dim service = Server.Service()
        ' Alert 7 is addressed to user 1 through tblalertmsgDtl. AlCrBy 1 comes back from the
        ' procedure as the creator's name.
        service.ExecuteQuery("insert into tblalertmsg (AltertId, AlMsg, AlSubj, AlPriority, AlCrBy, AlCrDt, AlLifeTime) values (7, 'Fabric due', 'Order 12', 1, 1, getdate(), 2)")
        service.ExecuteQuery("insert into tblalertmsgDtl (AltertId, UserId) values (7, 1)")
        ' Val(1) yields a Double, matching the numeric value frmMain sends.
        Dim userId As New Target.WovenServ.SqlParameter With {.ParameterName = "@userID", .Value = Val(1)}
        With Tables(service.FillDatasetFromProcedure("RetAlertMsg", {userId})).Tables(0).Rows(0)
            Assert.Equal("7|Fabric due|Administrator|1", .Item("AltertId") & "|" & .Item("AlMsg") & "|" & .Item("AlCrBy") & "|" & .Item("UID"))
        End With
        ' Style 103 renders AlCrDt as dd/mm/yyyy. Ordering by AltertId descending puts the highest
        ' id in row 0.
        Dim help = Tables(service.ExecuteQuery(" Select AltertId, convert(varchar(10),AlCrDt,103) as AlCrDt,AlSubJ,AlMsg From  tblalertmsg Where 1=1  Order by AltertId desc"))
        Assert.Equal(Today.ToString("dd/MM/yyyy"), help.Tables(0).Rows(0)("AlCrDt"))
    End Sub

    <Fact>
    Public Sub AMissingProcedureIsAFaultThatNamesItAndTheLicenceIsRefused()
        Dim service = Server.Service()
        ' A null parameter array is passed. The fault message must name the missing procedure.
        Assert.Contains("NoSuchProcedure", Assert.Throws(Of SoapException)(Function() service.FillDatasetFromProcedure("NoSuchProcedure", Nothing)).Message)
        ' The Authentication procedure and FindMACAddress both fault with the same licence
        ' message.
        Assert.Contains("Licence refused", Assert.Throws(Of SoapException)(Function() service.FillDatasetFromProcedure("Authentication", Nothing)).Message)
        Assert.Contains("Licence refused", Assert.Throws(Of SoapException)(Function() service.FindMACAddress()).Message)
    End Sub

    ' A reply that fails part way, on a text that XML cannot hold, is a fault that says so, not a wait.
    <Fact>
    Public Sub AReplyThatCannotBeWrittenIsAFault()
        Dim service = Server.Service()
        ' A 10-second timeout turns a server that stalls mid-reply into a failure instead of a
        ' long wait.
        service.Timeout = 10000
        ' char(1) is a control character that XML cannot carry, so writing the reply fails part
        ' way through.
        Assert.Contains("invalid character", Assert.Throws(Of SoapException)(Function() service.ExecuteQuery("select 'A' || char(1) as Name")).Message)
    End Sub
End Class
