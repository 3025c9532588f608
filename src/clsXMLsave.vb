Imports System.IO
Imports System.Xml
''' <summary>
''' Stores which fields of a TC1.FieldSelector are selected, as a Field/Selected table in the XML
''' file at FileName. One DataSet holds one table per TableName. ReadXml must run before WriteXml,
''' because WriteXml updates the table that ReadXml loads or builds.
''' </summary>
Public Class clsXMLsave

    Dim XmlDs As Data.DataSet
    Dim Version As String
    Dim FilePath As String
    Dim VerPath As String

    Sub New()
        Version = ""
    End Sub
    ''' <summary>
    ''' Holds a file path (VerPath), which GetVersion reads.
    ''' </summary>
    Public Property VersionName() As String
        Get
            Return VerPath
        End Get
        Set(ByVal Value As String)
            VerPath = Value
        End Set
    End Property

    Public Property FileName() As String
        Get
            Return FilePath
        End Get
        Set(ByVal Value As String)
            FilePath = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the trimmed ver value from the first row of a versn table in the VerPath file into
    ''' Version. A missing file shows a message, and any exception is ignored.
    ''' </summary>
    Private Function GetVersion()
        Try
            Dim DsVersn As Data.DataSet
            Dim objFileInfo As FileInfo
            DsVersn = New Data.DataSet
            objFileInfo = New FileInfo(VerPath)
            If objFileInfo.Exists = True Then
                DsVersn = New Data.DataSet
                DsVersn.ReadXml(VerPath)
                If DsVersn.Tables.Contains("versn") Then
                    Version = Trim(DsVersn.Tables("versn").Rows(0).Item("ver"))
                End If
            Else
                MsgBox("File 'Version.xml' not found in path " & Application.StartupPath & "!.", MsgBoxStyle.Critical, "Settings")
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Loads the file if it exists and makes sure a table named TableName exists; a missing table
    ''' is built with every field selected. Then copies each row's Selected flag into FldColumn by
    ''' position.
    ''' </summary>
    Public Function ReadXml(ByVal TableName As String, ByRef FldColumn As TC1.FieldSelector)
        Try
            Dim objFileInfo As FileInfo
            objFileInfo = New FileInfo(FilePath)
            If objFileInfo.Exists = True Then
                XmlDs = New Data.DataSet
                XmlDs.ReadXml(FilePath)
                If Not XmlDs.Tables.Contains(TableName) Then
                    AddTable(TableName, FldColumn)
                End If
            Else
                ' With no file, an existing in-memory DataSet is kept, so earlier tables survive
                ' and only a missing table is added.
                If XmlDs Is Nothing Then
                    XmlDs = New Data.DataSet
                    AddTable(TableName, FldColumn)
                End If
                If Not XmlDs.Tables.Contains(TableName) Then  'Handle for visual basic directly run case
                    AddTable(TableName, FldColumn)
                End If
            End If
            ' A row count that differs from MaxCount discards the saved choices: the table is
            ' rebuilt all selected and the file is deleted. Example: 8 saved rows against 10
            ' fields gives 10 rows, all True.
            If Not XmlDs.Tables(TableName).Rows.Count = FldColumn.MaxCount Then
                XmlDs = New Data.DataSet
                AddTable(TableName, FldColumn)
                If objFileInfo.Exists = True Then
                    objFileInfo.Delete()
                End If
            End If
            For i As Integer = 0 To FldColumn.MaxCount - 1
                FldColumn.IsSelected(i) = XmlDs.Tables(TableName).Rows(i).Item("Selected")
            Next
        Catch ex As Exception
            MsgBox("Unable to load settings " & ex.Message, MsgBoxStyle.Critical, "Settings")
        End Try
    End Function

    Private Function CreateVersion()
        Dim Drows As Data.DataRow
        Dim DtVersn As New Data.DataTable("versn")
        DtVersn.Columns.Add("ver", Type.GetType("System.String"))
        Drows = DtVersn.NewRow
        'Read from VERSION.XML
        Drows.Item("ver") = Version
        DtVersn.Rows.Add(Drows)
        XmlDs.Tables.Add(DtVersn)
    End Function


    ''' <summary>
    ''' Rows are added in field index order, which ReadXml and WriteXml rely on when they match rows
    ''' to fields by position.
    ''' </summary>
    Private Function AddTable(ByVal TableName As String, ByRef FldColumn As TC1.FieldSelector)
        Dim Dtrows As Data.DataRow
        Dim DtFields As New Data.DataTable(TableName)
        DtFields.Columns.Add("Field", Type.GetType("System.String"))
        DtFields.Columns.Add("Selected", Type.GetType("System.Boolean"))

        For i As Integer = 0 To FldColumn.MaxCount - 1
            Dtrows = DtFields.NewRow
            Dtrows.Item("Field") = FldColumn.GetFieldText(i)
            Dtrows.Item("Selected") = True
            DtFields.Rows.Add(Dtrows)
        Next
        XmlDs.Tables.Add(DtFields)
    End Function

    ''' <summary>
    ''' Copies the selector's flags into the rows by index, then writes the whole DataSet, with all
    ''' its tables, to FilePath. If ReadXml has not set up TableName, the save fails with a message
    ''' box.
    ''' </summary>
    Public Function WriteXml(ByVal TableName As String, ByRef FldColumn As TC1.FieldSelector)
        Try
            For i As Integer = 0 To FldColumn.MaxCount - 1
                XmlDs.Tables(TableName).Rows(i).Item("Selected") = FldColumn.IsSelected(i)
            Next
            XmlDs.WriteXml(FilePath)
        Catch ex As Exception
            MsgBox("Unable to save settings " & ex.Message, MsgBoxStyle.Critical, "Settings")
        End Try
    End Function

End Class
