Imports System
Imports System.Data
Public Module modHelp

    'Show Up Values
    Public HelpDS As New DataSet
    Public HelpDT As New DataTable
    Public StrColName() As Object
    Public StrColCap() As Object
    Public StrColWidth() As Object
    Public HelpQry As String
    Public SearchHeader As String
    Public Cancelled As Boolean

    'DefText Validator Values
    Public FirstTimeQuery As String
    ''' <summary>
    ''' StrSelect is rewritten on every QueryValidator call. StrWhere, StrGroupBy and StrOrderBy
    ''' change only when IntFirsttime is 1, so they keep the clauses from the first call.
    ''' </summary>
    Public StrSelect As String
    Public StrWhere As String
    Public StrGroupBy As String
    Public StrOrderBy As String
    Public FDefText As String
    Public DefText As String
    Public StrQuery As String
    Public FDefTextIndx As Long
    Public First As Integer
    Public RetImd As Boolean

    ''' <summary>
    ''' Splits StrSql case-insensitively on "where", then "group by", then "order by". It rebuilds
    ''' select, where, group by and order by, and adds "DefcolName Like 'text%'" when PassDefText is
    ''' not blank. Example: "select code,name from item where active=1 order by name" with "ab" and
    ''' "name" yields "select code,name from item  where  active=1  and name Like 'ab%' order by
    ''' name asc".
    ''' </summary>
    Public Function QueryValidator(ByVal StrSql As String, ByVal PassDefText As String, ByVal DefcolName As String, Optional ByVal IntFirsttime As Integer = Nothing) As String

        Dim Strgrpby, Strordby, StrAppWhere As String
        Dim Strsplinp As Object

        If InStr(1, StrSql, "where", CompareMethod.Text) > 0 Then
            Strsplinp = Split(StrSql, "where", -1, CompareMethod.Text)
            StrSelect = Strsplinp(0)
            If (InStr(1, Strsplinp(1), "group by", CompareMethod.Text) > 0) Then
                Strsplinp = Split(Strsplinp(1), "group by", -1, CompareMethod.Text)
                StrAppWhere = " where " & Strsplinp(0)
                If (InStr(1, Strsplinp(1), "order by", CompareMethod.Text) > 0) Then
                    Strsplinp = Split(Strsplinp(1), "order by", -1, CompareMethod.Text)
                    Strgrpby = " group by " & Strsplinp(0)
                    Strordby = " order by " & Strsplinp(1)

                    ' The test looks for "asc" or "desc" anywhere in the order-by text; only when
                    ' neither appears is " asc" added.
                    If InStr(1, Strsplinp(1), "asc", CompareMethod.Text) <= 0 And InStr(1, Strsplinp(1), "desc", CompareMethod.Text) <= 0 Then
                        Strordby = Strordby & " asc"
                    End If
                Else
                    Strgrpby = " group by " & Strsplinp(1)
                End If
                ' StrWhere is saved before the Like filter is added, so it holds the caller's
                ' original condition.
                If IntFirsttime = 1 Then
                    StrWhere = StrAppWhere
                End If
                If Not Trim(PassDefText) = "" Then
                    ' Trim and doubling each single quote (a'b becomes a''b) keep the typed text
                    ' inside one SQL string literal; the % gives a prefix match.
                    StrAppWhere = StrAppWhere & " and " & Trim(DefcolName) & " Like '" & Replace(Trim(PassDefText), "'", "''") & "%'"
                End If
            Else
                If (InStr(1, Strsplinp(1), "order by", CompareMethod.Text) > 0) Then
                    Strsplinp = Split(Strsplinp(1), "order by", -1, CompareMethod.Text)
                    StrAppWhere = " where " & Strsplinp(0)
                    Strordby = " order by " & Strsplinp(1)
                    If InStr(1, Strsplinp(1), "asc", CompareMethod.Text) <= 0 And InStr(1, Strsplinp(1), "desc", CompareMethod.Text) <= 0 Then
                        Strordby = Strordby & " asc"
                    End If
                    If IntFirsttime = 1 Then
                        StrWhere = StrAppWhere
                    End If
                    If Not Trim(PassDefText) = "" Then
                        StrAppWhere = StrAppWhere & " and " & Trim(DefcolName) & " Like '" & Replace(Trim(PassDefText), "'", "''") & "%'"
                    End If
                Else
                    StrAppWhere = " where " & Strsplinp(1)
                    If IntFirsttime = 1 Then
                        StrWhere = StrAppWhere
                    End If
                    If Not Trim(PassDefText) = "" Then
                        StrAppWhere = StrAppWhere & " and " & Trim(DefcolName) & " Like '" & Replace(Trim(PassDefText), "'", "''") & "%'"
                    End If
                End If

            End If
        Else
            ' Without a where clause the filter opens its own " Where ". In this group-by branch
            ' no " asc" is added to the order by, and StrWhere is never set.
            If InStr(1, StrSql, "group by", CompareMethod.Text) > 0 Then
                Strsplinp = Split(StrSql, "group by", -1, CompareMethod.Text)
                StrSelect = Strsplinp(0)
                If (InStr(1, Strsplinp(1), "order by", CompareMethod.Text) > 0) Then
                    Strsplinp = Split(Strsplinp(1), "order by", -1, CompareMethod.Text)
                    Strgrpby = " group by " & Strsplinp(0)
                    Strordby = " order by " & Strsplinp(1)

                Else
                    Strgrpby = " group by " & Strsplinp(1)
                End If
                If Not Trim(PassDefText) = "" Then
                    StrAppWhere = " Where " & Trim(DefcolName) & " Like '" & Replace(Trim(PassDefText), "'", "''") & "%'"
                End If
            Else
                If InStr(1, StrSql, "order by", CompareMethod.Text) > 0 Then
                    Strsplinp = Split(StrSql, "order by", -1, CompareMethod.Text)
                    StrSelect = Strsplinp(0)
                    Strordby = " order by " & Strsplinp(1)
                    If InStr(1, Strsplinp(1), "asc", CompareMethod.Text) <= 0 And InStr(1, Strsplinp(1), "desc", CompareMethod.Text) <= 0 Then
                        Strordby = Strordby & " asc"
                    End If
                    If Not Trim(PassDefText) = "" Then
                        StrAppWhere = " Where " & Trim(DefcolName) & " Like '" & Replace(Trim(PassDefText), "'", "''") & "%'"
                    End If
                Else
                    ' With no recognised keyword, the whole statement becomes the select part and
                    ' only the optional filter is appended.
                    StrSelect = StrSql
                    If Not Trim(PassDefText) = "" Then
                        StrAppWhere = " Where " & Trim(DefcolName) & " Like '" & Replace(Trim(PassDefText), "'", "''") & "%'"
                    End If
                End If
            End If
        End If


        ' IntFirsttime defaults to 0, so only an explicit 1 saves the group-by and order-by parts
        ' into the globals.
        If IntFirsttime = 1 Then
            StrGroupBy = Strgrpby
            StrOrderBy = Strordby
        End If


        ' Clauses never assigned are Nothing, which VB concatenation treats as empty text, so only
        ' the parts found in StrSql appear.
        Return StrSelect & StrAppWhere & Strgrpby & Strordby

    End Function

End Module
