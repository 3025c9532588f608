Imports System
Imports System.Data
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared

Imports System.Xml

Module ModMain
#Region "Comon Global Variable  For Project"
    ''' <summary>
    ''' OSDateFormat puts the day before the month and SQLDateFormat puts the month first, so one
    ''' date formats differently under each pattern.
    ''' </summary>
    Public OSDateFormat As String = "dd/MM/yyyy"
    Public SQLDateFormat As String = "MM/dd/yyyy"
    ''' <summary>
    ''' Shared result slot: ExecuteQuery, FillDatasetFromProcedure, FillDatasetFromQuery and
    ''' IsExists_Query each overwrite it, so its value is whatever the latest of those calls
    ''' produced.
    ''' </summary>
    Public DS As DataSet
    ''' <summary>
    ''' Created by InitServerObj, or lazily by each service wrapper below when still Nothing, so
    ''' callers need not call InitServerObj first.
    ''' </summary>
    Public ServObj As WovenServ.WovenService
    Public RefQuery As String
#End Region

    Public Sub InitServerObj()
        ServObj = New WovenServ.WovenService
    End Sub
    ''' <summary>
    ''' Takes the service's XML result as text through OuterXml, reparses it into a new XmlDocument,
    ''' and passes that to cnvtToDs; the result is stored in DS and returned.
    ''' </summary>
    Public Function ExecuteQuery(ByVal Query As String) As DataSet
        Dim strXml As String
        Dim DomDoc As New XmlDocument
        If ServObj Is Nothing Then ServObj = New WovenServ.WovenService
        strXml = ServObj.ExecuteQuery(Query).OuterXml
        DomDoc.LoadXml(strXml)
        DS = cnvtToDs(DomDoc)
        Return DS
    End Function

    ''' <summary>
    ''' Returns the service's string result as is; unlike the other wrappers it does no XML
    ''' conversion and leaves DS unchanged.
    ''' </summary>
    Public Function ExecuteProcedure(ByVal ProcName As String, ByVal Param As WovenServ.SqlParameter()) As String
        If ServObj Is Nothing Then ServObj = New WovenServ.WovenService
        Dim Str As String = ServObj.ExecuteProcedure(ProcName, Param)
        Return Str
    End Function

    Public Function FillDatasetFromProcedure(ByVal ProcName As String, ByVal Param As WovenServ.SqlParameter()) As DataSet
        Dim strXml As String
        Dim DomDoc As New XmlDocument
        If ServObj Is Nothing Then ServObj = New WovenServ.WovenService
        strXml = ServObj.FillDatasetFromProcedure(ProcName, Param).OuterXml
        DomDoc.LoadXml(strXml)
        DS = cnvtToDs(DomDoc)
        Return DS
    End Function

    Public Function FillDatasetFromQuery(ByVal Query As String, ByVal Param As WovenServ.SqlParameter()) As DataSet
        Dim strXml As String
        Dim DomDoc As New XmlDocument
        If ServObj Is Nothing Then ServObj = New WovenServ.WovenService
        strXml = ServObj.FillDatasetFromQuery(Query, Param).OuterXml
        DomDoc.LoadXml(strXml)
        DS = cnvtToDs(DomDoc)
        Return DS
    End Function

    ''' <summary>
    ''' True only when cnvtToDs returns a DataSet holding at least one table; rows are not counted,
    ''' so a table with zero rows still yields True.
    ''' </summary>
    Public Function IsExists_Query(ByVal Query As String) As Boolean
        Dim BlnRet As Boolean = False
        Dim strXml As String
        Dim DomDoc As New XmlDocument
        If ServObj Is Nothing Then ServObj = New WovenServ.WovenService
        strXml = ServObj.ExecuteQuery(Query).OuterXml
        DomDoc.LoadXml(strXml)
        DS = cnvtToDs(DomDoc)
        If DS Is Nothing Then
            BlnRet = False
        ElseIf DS.Tables.Count = 0 Then
            BlnRet = False
        Else
            BlnRet = True
        End If
        Return BlnRet
    End Function

End Module
