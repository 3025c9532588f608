' Server stand-in operations: the generic ones that run the program's own SQL, the procedures in
' db/procedures and the history saves. Each area of operations is a file holding a piece of
' Operations; a Public Shared Function named as the operation takes the request (SoapCall) and
' answers a String, a DataSet (sent as a DataSet) or Rows (sent as an XmlNode for cnvtToDs).
Partial Public Class Operations

    Public Shared Function ExecuteQuery(ByVal c As SoapCall) As Object
        Return New Rows(Db.Query(c.Text("StrQry")))
    End Function

    Public Shared Function ExecuteQuery_M(ByVal c As SoapCall) As Object
        Return ExecuteQuery(c)
    End Function

    ''' <summary>
    ''' UseWeb, Connection and DataBase name another server; the stand-in has only its own.
    ''' </summary>
    Public Shared Function RemoteQuery(ByVal c As SoapCall) As Object
        Return ExecuteQuery(c)
    End Function

    Public Shared Function ExecuteQueryNew(ByVal c As SoapCall) As Object
        Return Statement(Function() Db.Query(c.Text("StrQry")))
    End Function

    Public Shared Function EcecuteQuery(ByVal c As SoapCall) As Object
        Return Statement(Function() Db.Query(c.Text("Query"), c.SqlParameters("Parameters")))
    End Function

    Public Shared Function FillDatasetFromQuery(ByVal c As SoapCall) As Object
        Return New Rows(Db.Query(c.Text("Query"), c.SqlParameters("Parameters")))
    End Function

    Public Shared Function ReturnDatasetFromQuery(ByVal c As SoapCall) As Object
        Return Db.Query(c.Text("StrQry"))
    End Function

    Public Shared Function FillDatasetFromProcedure(ByVal c As SoapCall) As Object
        Return New Rows(Db.Procedure(c.Text("ProcedureName"), c.SqlParameters("Parameters")))
    End Function

    Public Shared Function ReturnDatasetFromProcedure(ByVal c As SoapCall) As Object
        Return Db.Procedure(c.Text("ProcedureName"), c.SqlParameters("Parameters"))
    End Function

    Public Shared Function ExecuteProcedure(ByVal c As SoapCall) As Object
        Dim name = c.Text("ProcedureName"), parameters = c.SqlParameters("Parameters")
        Return Statement(Function() c.HandBack(Db.Procedure(name, parameters)))
    End Function

    Public Shared Function EcecuteProcedure(ByVal c As SoapCall) As Object
        Return ExecuteProcedure(c)
    End Function

    Public Shared Function FillDatasetFromProcedureForTAStatusLogin(ByVal c As SoapCall) As Object
        Dim parameters As New Dictionary(Of String, Object)
        parameters("@UserId") = Val(c.Text("IntUserId"))
        parameters("@Status") = c.Text("StrStatus")
        Return New Rows(Db.Procedure(c.Text("StrProcName"), parameters))
    End Function

    Public Shared Function SaveHistory(ByVal c As SoapCall) As Object
        Return Statement(Function() Save(c.DataSetArg("DsHistory")))
    End Function

    ''' <summary>
    ''' DOc is a DataSet's GetXml(); TranNo is not kept. Answers the log row's number, since
    ''' Common.DeleteHistory takes an empty answer for no answer.
    ''' </summary>
    Public Shared Function SaveDeleteHistory(ByVal c As SoapCall) As Object
        Dim ds As New DataSet
        ds.ReadXml(New StringReader(c.Text("DOc")))
        Return Statement(Function()
                             Save(ds)
                             Return Db.Run("select last_insert_rowid()", Nothing)
                         End Function)
    End Function

    ''' <summary>
    ''' Runs a statement the way the callers read it: the first value of its last result (a
    ''' procedure's new number), "" when it answers none, and "Error: ..." when the SQL fails.
    ''' </summary>
    Private Shared Function Statement(ByVal run As Func(Of DataSet)) As String
        Try
            Dim ds = run()
            For i = ds.Tables.Count - 1 To 0 Step -1
                If ds.Tables(i).Rows.Count > 0 Then Return Db.Text(ds.Tables(i).Rows(0)(0))
            Next
            Return ""
        Catch ex As SqliteException
            Return "Error: " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Writes each row of each table of the DataSet into the table of the same name.
    ''' </summary>
    Private Shared Function Save(ByVal ds As DataSet) As DataSet
        For Each t As DataTable In ds.Tables
            For Each r As DataRow In t.Rows
                Dim names As New List(Of String), values As New Dictionary(Of String, Object)
                For Each col As DataColumn In t.Columns
                    names.Add("[" & col.ColumnName & "]")
                    values("@p" & values.Count) = IIf(TypeOf r(col) Is Date, Db.Text(r(col)), r(col))
                Next
                Db.Run("insert into [" & t.TableName & "] (" & String.Join(",", names) & ") values (" & String.Join(",", values.Keys) & ")", values)
            Next
        Next
        Return New DataSet
    End Function

    ''' <summary>
    ''' An XmlNode argument that holds a DataSet's GetXml(): its tables and rows, all as text.
    ''' </summary>
    Private Shared Function XmlArg(ByVal c As SoapCall, ByVal name As String) As DataSet
        Dim ds As New DataSet
        Dim e = c.Arg(name)
        If e Is Nothing Then Return ds
        For Each n As XmlNode In e.ChildNodes
            If n.NodeType = XmlNodeType.Element Then ds.ReadXml(New XmlNodeReader(n)) : Exit For
        Next
        Return ds
    End Function

End Class
