' The database side of the server stand-in: a SQLite file (Mono.Data.Sqlite) created at first
' start from db/schema/*.sql and db/seed.sql, the program's SQL Server SQL translated for it, and
' the stored procedures as db/procedures/NAME.sql.
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Module Db

    Private Connection As SqliteConnection
    Private ReadOnly Folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db")

    Public Sub Open(ByVal file As String)
        SqliteFunction.RegisterFunction(GetType(TextCollation))
        Dim isNew = Not IO.File.Exists(file)
        Connection = New SqliteConnection("Data Source=" & file & ";Version=3")
        Connection.Open()
        If Not isNew Then Return
        Dim scripts As New List(Of String)(Directory.GetFiles(Path.Combine(Folder, "schema"), "*.sql"))
        scripts.Sort(StringComparer.Ordinal)
        scripts.Add(Path.Combine(Folder, "seed.sql"))
        For Each script In scripts
            Run(IO.File.ReadAllText(script), Nothing)
        Next
    End Sub

    ''' <summary>
    ''' Runs SQL (one or more statements) with its @Name parameters; each statement that answers
    ''' rows gives a table, named Table, Table1, ... as SQL Server's would be.
    ''' </summary>
    Public Function Run(ByVal sql As String, ByVal parameters As Dictionary(Of String, Object)) As DataSet
        Dim ds As New DataSet
        Using cmd As New SqliteCommand(sql, Connection)
            If parameters IsNot Nothing Then
                For Each p In parameters
                    If Regex.IsMatch(sql, Regex.Escape(p.Key) & "\b", RegexOptions.IgnoreCase) Then cmd.Parameters.AddWithValue(p.Key, p.Value)
                Next
            End If
            Using adapter As New SqliteDataAdapter(cmd)
                adapter.Fill(ds)
            End Using
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' Runs the program's own SQL, translated.
    ''' </summary>
    Public Function Query(ByVal sql As String, Optional ByVal parameters As Dictionary(Of String, Object) = Nothing) As DataSet
        ' EXEC NAME @a = 1, @b = 'x' runs the procedure NAME with those values.
        Dim exec = Regex.Match(sql, "^\s*exec(?:ute)?\s+(?:dbo\.)?(\w+)\s*(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If exec.Success Then
            Dim values As New Dictionary(Of String, Object)
            For Each m As Match In Regex.Matches(exec.Groups(2).Value, "@(\w+)\s*=\s*('(?:[^']|'')*'|[^,]+)")
                Dim v = m.Groups(2).Value.Trim()
                values("@" & m.Groups(1).Value) = If(v.StartsWith("'"), v.Substring(1, v.Length - 2).Replace("''", "'"), v)
            Next
            Return Procedure(exec.Groups(1).Value, values)
        End If
        ' A date given as a parameter is kept as yyyy-MM-dd too, as Translate keeps those in the text.
        If parameters IsNot Nothing Then
            parameters = parameters.ToDictionary(Function(p) p.Key, Function(p)
                                                                       If Not TypeOf p.Value Is String Then Return p.Value
                                                                       Dim literal = IsoDate("'" & CStr(p.Value) & "'")
                                                                       Return literal.Substring(1, literal.Length - 2)
                                                                   End Function)
        End If
        Return Run(Translate(sql), parameters)
    End Function

    ''' <summary>
    ''' Runs db/procedures/NAME.sql with the parameters bound by name; {@Name} in it is replaced by
    ''' that parameter's SQL text, translated, as a procedure that builds and runs SQL would do.
    ''' </summary>
    Public Function Procedure(ByVal name As String, ByVal parameters As Dictionary(Of String, Object)) As DataSet
        name = name.Trim() ' some callers name "USP_TrimPurchaseStatus " with a space
        If Licence.Refuses(name) Then Throw Licence.Refusal()
        Dim file = Path.Combine(Path.Combine(Folder, "procedures"), name & ".sql")
        If Not IO.File.Exists(file) Then Throw New ArgumentException("The server stand-in has no procedure " & name)
        Dim sql = Regex.Replace(IO.File.ReadAllText(file), "\{(@\w+)\}", Function(m) If(parameters IsNot Nothing AndAlso parameters.ContainsKey(m.Groups(1).Value), Translate(Text(parameters(m.Groups(1).Value))), ""))
        If parameters IsNot Nothing Then
            For Each p In parameters
                XmlTables(p.Key, p.Value)
            Next
        End If
        Return Run(sql, parameters)
    End Function

    ''' <summary>
    ''' A parameter that holds a DataSet's XML, which a procedure reads as SQL Server's OPENXML
    ''' does, is handed to the procedure as temp tables: the table tblX of @doc is doc_tblX, all text.
    ''' </summary>
    Private Sub XmlTables(ByVal name As String, ByVal value As Object)
        If Not TypeOf value Is String OrElse Not CStr(value).TrimStart().StartsWith("<") Then Return
        Dim ds As New DataSet
        Try
            ds.ReadXml(New StringReader(CStr(value)))
        Catch ex As Xml.XmlException
            Return
        End Try
        For Each t As DataTable In ds.Tables
            Dim table = "temp.[" & name.TrimStart("@"c) & "_" & t.TableName & "]"
            Dim columns = t.Columns.Cast(Of DataColumn).Select(Function(col) "[" & col.ColumnName & "]")
            Run("drop table if exists " & table & "; create table " & table & " (" & String.Join(",", columns) & ")", Nothing)
            For Each r As DataRow In t.Rows
                Dim values As New Dictionary(Of String, Object)
                For Each col As DataColumn In t.Columns
                    values("@v" & values.Count) = r(col)
                Next
                Run("insert into " & table & " values (" & String.Join(",", values.Keys) & ")", values)
            Next
        Next
    End Sub

    ''' <summary>
    ''' A value as the program reads it in text: null empty, dates as SQL Server gives them.
    ''' </summary>
    Public Function Text(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        If TypeOf value Is Date Then Return CDate(value).ToString("yyyy-MM-dd HH:mm:ss")
        Return Convert.ToString(value, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Turns the SQL Server SQL that the program sends into SQLite's: dbo., SET DATEFORMAT, a bare [Column] in a join's ON, with (nolock), ISNULL,
    ''' GETDATE, LEN, SUBSTRING, LEFT, + joining strings, TOP, YEAR/MONTH/DAY, DATEPART, DATEADD, DATEDIFF in days, DATENAME of the weekday, CONVERT (with a date style) and CAST to SQL
    ''' Server types, a table dropped when it exists and SELECT INTO, back-to-back selects, and date strings in the program's formats (dd/MM/yyyy, yyyyMMdd) as
    ''' yyyy-MM-dd, the form the dates are kept in.
    ''' </summary>
    Public Function Translate(ByVal sql As String) As String
        Dim literals As New List(Of String)
        sql = Regex.Replace(sql, "'(?:[^']|'')*'", Function(m)
                                                      literals.Add(IsoDate(m.Value))
                                                      Return ChrW(1) & (literals.Count - 1) & ChrW(1)
                                                  End Function)
        Dim ic = RegexOptions.IgnoreCase
        sql = Regex.Replace(sql, "\bdbo\.", "", ic)
        ' A number run into a word (1 = 1and ...) ends where the word begins, as SQL Server reads it.
        sql = Regex.Replace(sql, "(?<![\w.\[@#])(\d+(?:\.\d+)?)(?=[a-z_])(?!e[+-]?\d)", "$1 ", ic)
        sql = Regex.Replace(sql, "^\s*set\s+dateformat\s+\w+\s*;?", "", ic)
        ' A bare [Column] in a join's ON belongs to the tables joined so far, the joined one first in SQL Server.
        sql = Regex.Replace(sql, "(\bjoin\s+\w+\s+(?:as\s+)?(\w+)\s+on\s*\()([^()]*)\)", Function(m) m.Groups(1).Value & Regex.Replace(m.Groups(3).Value, "(?<![\w.])\[(\w+)\]", m.Groups(2).Value & ".$1") & ")", ic)
        sql = Regex.Replace(sql, "\bwith\s*\(\s*nolock\s*\)", "", ic)
        sql = Regex.Replace(sql, "\bisnull\s*\(", "ifnull(", ic)
        sql = Regex.Replace(sql, "\bgetdate\s*\(\s*\)", "datetime('now','localtime')", ic)
        sql = Regex.Replace(sql, "\blen\s*\(", "length(", ic)
        ' + beside a string is SQL Server's concatenation.
        sql = Regex.Replace(sql, "\s*\+\s*(?=\x01)|(?<=\x01\d+\x01)\s*\+\s*", " || ")
        sql = Regex.Replace(sql, "\bsubstring\s*\(", "substr(", ic)
        ' LEFT(text, n), which SQLite lacks.
        sql = Rewrite(sql, "left", Function(a) "substr(" & a(0) & ",1," & a(1) & ")")
        ' A table rebuilt from a query: IF EXISTS (... sysobjects ...) DROP TABLE, SELECT ... INTO.
        sql = Regex.Replace(sql, "^\s*if\s+exists\s*\(\s*select\s+\*\s+from\s+sysobjects\s+where\s+name\s*=\s*\x01\d+\x01\s*\)\s*drop\s+table\s+(\w+)", "drop table if exists $1", ic)
        sql = Regex.Replace(sql, "^\s*select\s+(.*?)\s+into\s+(\w+)\s+from\s+", "create table $2 as select $1 from ", ic Or RegexOptions.Singleline)
        Dim top = Regex.Match(sql, "^\s*select\s+(distinct\s+)?top\s+\(?(\d+)\)?\s*", ic)
        If top.Success Then sql = "select " & top.Groups(1).Value & sql.Substring(top.Length).TrimEnd().TrimEnd(";"c) & " limit " & top.Groups(2).Value
        sql = Rewrite(sql, "year", Function(a) "cast(strftime('%Y'," & a(0) & ") as integer)")
        sql = Rewrite(sql, "month", Function(a) "cast(strftime('%m'," & a(0) & ") as integer)")
        sql = Rewrite(sql, "day", Function(a) "cast(strftime('%d'," & a(0) & ") as integer)")
        sql = Rewrite(sql, "datepart", Function(a) "cast(strftime('" & DatePartFormat(a(0)) & "'," & a(1) & ") as integer)")
        sql = Rewrite(sql, "dateadd", Function(a) "datetime(" & a(2) & ", (" & a(1) & ") || ' " & Replace(Replace(Replace(Replace(Replace(Replace(DatePartFormat(a(0)), "%Y", "years"), "%m", "months"), "%d", "days"), "%H", "hours"), "%M", "minutes"), "%S", "seconds") & "')")
        sql = Rewrite(sql, "datediff", Function(a) "cast(julianday(date(" & a(2) & ")) - julianday(date(" & a(1) & ")) as integer)")
        sql = Rewrite(sql, "datename", Function(a) "(case cast(strftime('%w'," & a(1) & ") as integer) when 0 then 'Sunday' when 1 then 'Monday' when 2 then 'Tuesday' " &
                                                   "when 3 then 'Wednesday' when 4 then 'Thursday' when 5 then 'Friday' else 'Saturday' end)")
        sql = Rewrite(sql, "convert", AddressOf ConvertCall)
        sql = Rewrite(sql, "cast", Function(a)
                                       Dim m = Regex.Match(a(0), "^(.*)\s+as\s+(\w+)\s*(\([^)]*\))?\s*$", ic Or RegexOptions.Singleline)
                                       Return "cast(" & m.Groups(1).Value & " as " & SqliteType(m.Groups(2).Value) & ")"
                                   End Function)
        sql = SplitSelects(sql)
        Return Regex.Replace(sql, ChrW(1) & "(\d+)" & ChrW(1), Function(m) literals(CInt(m.Groups(1).Value)))
    End Function

    ''' <summary>
    ''' SQL Server runs "select ... select ..." as two statements: a select outside any
    ''' parentheses in a statement that is a select starts the next one, unless a set operator
    ''' (union, all, except, intersect) joins them.
    ''' </summary>
    Private Function SplitSelects(ByVal sql As String) As String
        Dim out As New Text.StringBuilder, depth = 0, statementIsSelect = False, atStart = True
        For Each m As Match In Regex.Matches(sql, "\(|\)|;|\b\w+\b|[^\w();]+")
            Dim token = m.Value
            Select Case token
                Case "(" : depth += 1
                Case ")" : depth -= 1
                Case ";" : atStart = True : depth = 0
            End Select
            If Regex.IsMatch(token, "^\w+$") Then
                If atStart Then
                    statementIsSelect = token.Equals("select", StringComparison.OrdinalIgnoreCase)
                    atStart = False
                ElseIf depth = 0 AndAlso statementIsSelect AndAlso token.Equals("select", StringComparison.OrdinalIgnoreCase) AndAlso
                       Not Regex.IsMatch(out.ToString(), "\b(union|all|except|intersect)\s*$", RegexOptions.IgnoreCase) Then
                    out.Append(";")
                End If
            End If
            out.Append(token)
        Next
        Return out.ToString()
    End Function

    Private Function ConvertCall(ByVal a As List(Of String)) As String
        Dim type = SqliteType(Regex.Match(a(0), "\w+").Value)
        Dim isDateType = Regex.IsMatch(a(0), "date", RegexOptions.IgnoreCase)
        If a.Count < 3 OrElse isDateType Then Return "cast(" & a(1) & " as " & type & ")"
        Dim format As String
        Select Case Val(a(2))
            Case 101 : format = "%m/%d/%Y"
            Case 103 : format = "%d/%m/%Y"
            Case 104 : format = "%d.%m.%Y"
            Case 105 : format = "%d-%m-%Y"
            Case 108 : format = "%H:%M:%S"
            Case 111 : format = "%Y/%m/%d"
            ' The program compares style 112 with yyyyMMdd literals, which IsoDate keeps as yyyy-MM-dd.
            Case 112 : format = "%Y-%m-%d"
            Case 120 : format = "%Y-%m-%d %H:%M:%S"
            Case Else : format = "%Y-%m-%d"
        End Select
        Return "strftime('" & format & "'," & a(1) & ")"
    End Function

    Private Function DatePartFormat(ByVal part As String) As String
        Select Case LCase(part.Trim())
            Case "year", "yy", "yyyy" : Return "%Y"
            Case "month", "mm", "m" : Return "%m"
            Case "day", "dd", "d" : Return "%d"
            Case "hour", "hh" : Return "%H"
            Case "minute", "mi", "n" : Return "%M"
            Case Else : Return "%S"
        End Select
    End Function

    Private Function SqliteType(ByVal sqlServerType As String) As String
        Select Case LCase(sqlServerType)
            Case "int", "integer", "bigint", "smallint", "tinyint", "bit" : Return "integer"
            Case "numeric", "decimal", "float", "real", "money" : Return "real"
            Case Else : Return "text"
        End Select
    End Function

    ''' <summary>
    ''' Replaces each call name(...) by what make gives for its arguments, split at the top-level
    ''' commas; inner calls are rewritten first.
    ''' </summary>
    Private Function Rewrite(ByVal sql As String, ByVal name As String, ByVal make As Func(Of List(Of String), String)) As String
        Dim pattern As New Regex("(?<![\w.])" & name & "\s*\(", RegexOptions.IgnoreCase)
        Dim m = pattern.Match(sql)
        While m.Success
            Dim depth = 1, i = m.Index + m.Length, start = i
            Dim args As New List(Of String)
            While i < sql.Length AndAlso depth > 0
                Select Case sql(i)
                    Case "("c : depth += 1
                    Case ")"c : depth -= 1
                    Case ","c : If depth = 1 Then args.Add(sql.Substring(start, i - start)) : start = i + 1
                End Select
                i += 1
            End While
            args.Add(sql.Substring(start, i - 1 - start))
            For k = 0 To args.Count - 1
                args(k) = Rewrite(args(k).Trim(), name, make)
            Next
            Dim replacement = make(args)
            sql = sql.Substring(0, m.Index) & replacement & sql.Substring(i)
            m = pattern.Match(sql, m.Index + replacement.Length)
        End While
        Return sql
    End Function

    ''' <summary>
    ''' A string literal holding a date as the program writes them (dd/MM/yyyy or dd-MM-yyyy,
    ''' yyyyMMdd, yyyy/MM/dd, each with or without a time, and SQLDateFormat's MM/dd/yyyy with
    ''' hours and minutes) becomes yyyy-MM-dd.
    ''' </summary>
    Private Function IsoDate(ByVal literal As String) As String
        Dim s = literal.Substring(1, literal.Length - 2).Trim()
        Dim formats = {"dd/MM/yyyy", "d/M/yyyy", "dd-MM-yyyy", "yyyyMMdd", "yyyy/MM/dd", "dd-MMM-yyyy", "d-MMM-yyyy", "dd/MM/yyyy HH:mm:ss", "dd/MM/yyyy hh:mm:ss tt", "MM/dd/yyyy HH:mm"}
        Dim d As Date
        If Not Date.TryParseExact(s, formats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return literal
        Return "'" & d.ToString(IIf(d.TimeOfDay.Ticks = 0, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss")) & "'"
    End Function

End Module

''' <summary>
''' SQL Server compares text as its default collation does, without case and trailing spaces
''' (the program's lookups lower-case their whole query); SQLite's BINARY compares so here too.
''' </summary>
<SqliteFunction(Name:="BINARY", FuncType:=FunctionType.Collation)>
Public Class TextCollation
    Inherits SqliteFunction

    Public Overrides Function Compare(ByVal x As String, ByVal y As String) As Integer
        Return String.Compare(x.TrimEnd(" "c), y.TrimEnd(" "c), StringComparison.OrdinalIgnoreCase)
    End Function

End Class
